Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' This read-only overload passes bolNegative unchanged to GetFieldlong, so how a negative
        ''' amount comes back is decided there, not in this class.
        ''' </summary>
        Public ReadOnly Property AVI4Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI4AttrColumn), dtBIL_006.AVI4AttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The getter fixes the flag at False, so AVI4AltreDest and AVI4AltreDest(False) always
        ''' make the same call. Callers that need the other handling of negatives must use the
        ''' overload with True.
        ''' </summary>
        Public Property AVI4AltreDest() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI4AltreDestColumn), dtBIL_006.AVI4AltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The column object and the ColumnName both come from AVI4AltreDestColumn. When
                ' copying this block for another field, change both, or the value is stored in one
                ' column while the name of another is passed along.
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI4AltreDestColumn), Value, dtBIL_006.AVI4AltreDestColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic allows this overload to share the name of the read/write property because
        ''' bridator parameter list differs. It has no setter, so writes always go through the
        ''' parameterless form.
        ''' </summary>
        Public ReadOnly Property AVI4AltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI4AltreDestColumn), dtBIL_006.AVI4AltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI4Incre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI4IncreColumn), dtBIL_006.AVI4IncreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Value is handed to SetField as given. This setter does no sign or range handling
                ' of bridator own.
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI4IncreColumn), Value, dtBIL_006.AVI4IncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI4Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI4IncreColumn), dtBIL_006.AVI4IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI4Decre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI4DecreColumn), dtBIL_006.AVI4DecreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI4DecreColumn), Value, dtBIL_006.AVI4DecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI4Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI4DecreColumn), dtBIL_006.AVI4DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI4Ricla() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI4RiclaColumn), dtBIL_006.AVI4RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI4RiclaColumn), Value, dtBIL_006.AVI4RiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI4Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI4RiclaColumn), dtBIL_006.AVI4RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From AVI5 on, each numbered group has the same layout: the base value, bridator Q_ value,
        ''' then Attr, AltreDest, Incre, Decre and Ricla. Each field gets a read/write property that
        ''' reads with the flag set to False, plus a read-only overload that takes the flag.
        ''' </summary>
        Public Property AVI5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5Column), dtBIL_006.AVI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI5Column), Value, dtBIL_006.AVI5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5Column), dtBIL_006.AVI5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q_AVI5 is a column of bridator own, separate from AVI5. Setting either one here leaves the
        ''' other untouched.
        ''' </summary>
        Public Property Q_AVI5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AVI5Column), dtBIL_006.Q_AVI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.Q_AVI5Column), Value, dtBIL_006.Q_AVI5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_AVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AVI5Column), dtBIL_006.Q_AVI5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI5Attr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5AttrColumn), dtBIL_006.AVI5AttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI5AttrColumn), Value, dtBIL_006.AVI5AttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI5Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5AttrColumn), dtBIL_006.AVI5AttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI5AltreDest() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5AltreDestColumn), dtBIL_006.AVI5AltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI5AltreDestColumn), Value, dtBIL_006.AVI5AltreDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI5AltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5AltreDestColumn), dtBIL_006.AVI5AltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI5Incre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5IncreColumn), dtBIL_006.AVI5IncreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI5IncreColumn), Value, dtBIL_006.AVI5IncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI5Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5IncreColumn), dtBIL_006.AVI5IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI5Decre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5DecreColumn), dtBIL_006.AVI5DecreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI5DecreColumn), Value, dtBIL_006.AVI5DecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI5Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5DecreColumn), dtBIL_006.AVI5DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI5Ricla() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5RiclaColumn), dtBIL_006.AVI5RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI5RiclaColumn), Value, dtBIL_006.AVI5RiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI5Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI5RiclaColumn), dtBIL_006.AVI5RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The AVI6 group repeats the AVI5 layout column for column, so an edit to one group's
        ''' pattern usually has to be mirrored in the others.
        ''' </summary>
        Public Property AVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6Column), dtBIL_006.AVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI6Column), Value, dtBIL_006.AVI6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6Column), dtBIL_006.AVI6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_AVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AVI6Column), dtBIL_006.Q_AVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.Q_AVI6Column), Value, dtBIL_006.Q_AVI6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_AVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AVI6Column), dtBIL_006.Q_AVI6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI6Attr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6AttrColumn), dtBIL_006.AVI6AttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI6AttrColumn), Value, dtBIL_006.AVI6AttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI6Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6AttrColumn), dtBIL_006.AVI6AttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI6AltreDest() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6AltreDestColumn), dtBIL_006.AVI6AltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI6AltreDestColumn), Value, dtBIL_006.AVI6AltreDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI6AltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6AltreDestColumn), dtBIL_006.AVI6AltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI6Incre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6IncreColumn), dtBIL_006.AVI6IncreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI6IncreColumn), Value, dtBIL_006.AVI6IncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI6Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6IncreColumn), dtBIL_006.AVI6IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI6Decre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6DecreColumn), dtBIL_006.AVI6DecreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI6DecreColumn), Value, dtBIL_006.AVI6DecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI6Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6DecreColumn), dtBIL_006.AVI6DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI6Ricla() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6RiclaColumn), dtBIL_006.AVI6RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI6RiclaColumn), Value, dtBIL_006.AVI6RiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI6Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI6RiclaColumn), dtBIL_006.AVI6RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The AVI7 group follows the same layout, with each accessor pointing at bridator own AVI7
        ''' column.
        ''' </summary>
        Public Property AVI7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI7Column), dtBIL_006.AVI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI7Column), Value, dtBIL_006.AVI7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI7Column), dtBIL_006.AVI7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_AVI7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AVI7Column), dtBIL_006.Q_AVI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.Q_AVI7Column), Value, dtBIL_006.Q_AVI7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_AVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AVI7Column), dtBIL_006.Q_AVI7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI7Attr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI7AttrColumn), dtBIL_006.AVI7AttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI7AttrColumn), Value, dtBIL_006.AVI7AttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI7Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI7AttrColumn), dtBIL_006.AVI7AttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI7AltreDest() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI7AltreDestColumn), dtBIL_006.AVI7AltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AVI7AltreDestColumn), Value, dtBIL_006.AVI7AltreDestColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
