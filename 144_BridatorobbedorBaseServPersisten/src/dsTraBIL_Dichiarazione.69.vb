Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each numeric column has two properties with the same name: this read/write one, and a
        ''' read-only overload that takes bolNegative. VB chooses between them by argument count, so
        ''' if a column is renamed, both must keep the same name and type.
        ''' </summary>
        Public Property RiepCopPerdIIAVI11() As Long
            Get
                ' The plain getter always passes False for the negative flag. Callers that want
                ' the value treated as negative must use the overload with bolNegative.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAVI11Column), Me.dtBIL_006.RiepCopPerdIIAVI11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The column object and bridator ColumnName both come from the same column. When
                ' copying this pattern for another field, change both. Otherwise the value is
                ' addressed by one column and reported under another column's name.
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAVI11Column), value, Me.dtBIL_006.RiepCopPerdIIAVI11Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is read-only because it takes a parameter. Writes go only through the parameterless
        ''' property, so each column has one set path whatever bolNegative a reader passes.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIIAVI11(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed through unchanged. This getter differs from the plain one
                ' only in that argument, so RiepCopPerdIIAVI11(False) reads the same as
                ' RiepCopPerdIIAVI11.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAVI11Column), Me.dtBIL_006.RiepCopPerdIIAVI11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIIAVI11() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIIAVI11Column), Me.dtBIL_006.RiepCopPerdIIIAVI11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIIAVI11Column), value, Me.dtBIL_006.RiepCopPerdIIIAVI11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIIAVI11Column), Me.dtBIL_006.RiepCopPerdIIIAVI11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreAVI11() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreAVI11Column), Me.dtBIL_006.RiepAltreAVI11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreAVI11Column), value, Me.dtBIL_006.RiepAltreAVI11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreAVI11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreAVI11Column), Me.dtBIL_006.RiepAltreAVI11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAVI11() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIAVI11Column), Me.dtBIL_006.RiepAltreIAVI11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreIAVI11Column), value, Me.dtBIL_006.RiepAltreIAVI11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIAVI11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIAVI11Column), Me.dtBIL_006.RiepAltreIAVI11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAVI11() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIAVI11Column), Me.dtBIL_006.RiepAltreIIAVI11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreIIAVI11Column), value, Me.dtBIL_006.RiepAltreIIAVI11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIAVI11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIAVI11Column), Me.dtBIL_006.RiepAltreIIAVI11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAVI11() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIIAVI11Column), Me.dtBIL_006.RiepAltreIIIAVI11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreIIIAVI11Column), value, Me.dtBIL_006.RiepAltreIIIAVI11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIIAVI11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIIAVI11Column), Me.dtBIL_006.RiepAltreIIIAVI11Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text fields are read through GetFieldString, which takes no negative flag. For that
        ''' reason the Origine and Possib fields have no bolNegative overload.
        ''' </summary>
        Public Property OrigineAVI12() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.OrigineAVI12Column), Me.dtBIL_006.OrigineAVI12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' This setter does no check of bridator own. Nothing or an empty string goes to
                ' SetField unchanged, and SetField decides what is stored.
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.OrigineAVI12Column), value, Me.dtBIL_006.OrigineAVI12Column.ColumnName)
            End Set
        End Property

        Public Property PossibAVI12() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.PossibAVI12Column), Me.dtBIL_006.PossibAVI12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.PossibAVI12Column), value, Me.dtBIL_006.PossibAVI12Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Quota fields are numeric, unlike the Origine and Possib text fields with the same
        ''' suffix. They follow the same get/set plus bolNegative pattern as the summary totals.
        ''' </summary>
        Public Property QuotaAVI12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.QuotaAVI12Column), Me.dtBIL_006.QuotaAVI12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.QuotaAVI12Column), value, Me.dtBIL_006.QuotaAVI12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaAVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.QuotaAVI12Column), Me.dtBIL_006.QuotaAVI12Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Properties in the AVI11, AVI12 and AVI13 groups differ only in their suffix. The
        ''' compiler cannot tell if a property is bound to another group's column, so the property
        ''' name, Column reference and ColumnName must all carry the same suffix.
        ''' </summary>
        Public Property RiepCopPerdAVI12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdAVI12Column), Me.dtBIL_006.RiepCopPerdAVI12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdAVI12Column), value, Me.dtBIL_006.RiepCopPerdAVI12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdAVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdAVI12Column), Me.dtBIL_006.RiepCopPerdAVI12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIAVI12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIAVI12Column), Me.dtBIL_006.RiepCopPerdIAVI12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIAVI12Column), value, Me.dtBIL_006.RiepCopPerdIAVI12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIAVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIAVI12Column), Me.dtBIL_006.RiepCopPerdIAVI12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIAVI12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAVI12Column), Me.dtBIL_006.RiepCopPerdIIAVI12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAVI12Column), value, Me.dtBIL_006.RiepCopPerdIIAVI12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAVI12Column), Me.dtBIL_006.RiepCopPerdIIAVI12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIIAVI12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIIAVI12Column), Me.dtBIL_006.RiepCopPerdIIIAVI12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIIAVI12Column), value, Me.dtBIL_006.RiepCopPerdIIIAVI12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIIAVI12Column), Me.dtBIL_006.RiepCopPerdIIIAVI12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreAVI12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreAVI12Column), Me.dtBIL_006.RiepAltreAVI12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreAVI12Column), value, Me.dtBIL_006.RiepAltreAVI12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreAVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreAVI12Column), Me.dtBIL_006.RiepAltreAVI12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAVI12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIAVI12Column), Me.dtBIL_006.RiepAltreIAVI12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreIAVI12Column), value, Me.dtBIL_006.RiepAltreIAVI12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIAVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIAVI12Column), Me.dtBIL_006.RiepAltreIAVI12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAVI12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIAVI12Column), Me.dtBIL_006.RiepAltreIIAVI12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreIIAVI12Column), value, Me.dtBIL_006.RiepAltreIIAVI12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIAVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIAVI12Column), Me.dtBIL_006.RiepAltreIIAVI12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAVI12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIIAVI12Column), Me.dtBIL_006.RiepAltreIIIAVI12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreIIIAVI12Column), value, Me.dtBIL_006.RiepAltreIIIAVI12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIIAVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIIAVI12Column), Me.dtBIL_006.RiepAltreIIIAVI12Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The AVI13 group starts with the same text-then-numeric layout as AVI12: Origine, Possib,
        ''' then Quota and the summary totals.
        ''' </summary>
        Public Property OrigineAVI13() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.OrigineAVI13Column), Me.dtBIL_006.OrigineAVI13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.OrigineAVI13Column), value, Me.dtBIL_006.OrigineAVI13Column.ColumnName)
            End Set
        End Property

        Public Property PossibAVI13() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.PossibAVI13Column), Me.dtBIL_006.PossibAVI13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.PossibAVI13Column), value, Me.dtBIL_006.PossibAVI13Column.ColumnName)
            End Set
        End Property

        Public Property QuotaAVI13() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.QuotaAVI13Column), Me.dtBIL_006.QuotaAVI13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.QuotaAVI13Column), value, Me.dtBIL_006.QuotaAVI13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaAVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.QuotaAVI13Column), Me.dtBIL_006.QuotaAVI13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdAVI13() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdAVI13Column), Me.dtBIL_006.RiepCopPerdAVI13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdAVI13Column), value, Me.dtBIL_006.RiepCopPerdAVI13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdAVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdAVI13Column), Me.dtBIL_006.RiepCopPerdAVI13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIAVI13() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIAVI13Column), Me.dtBIL_006.RiepCopPerdIAVI13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIAVI13Column), value, Me.dtBIL_006.RiepCopPerdIAVI13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIAVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIAVI13Column), Me.dtBIL_006.RiepCopPerdIAVI13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIAVI13() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAVI13Column), Me.dtBIL_006.RiepCopPerdIIAVI13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAVI13Column), value, Me.dtBIL_006.RiepCopPerdIIAVI13Column.ColumnName)
            End Set
        End Property

    End Class

End Class
