Option Strict Off
Option Explicit On


Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Unlike the other amounts, this field has only the overload that takes the flag. There is
        ''' no parameterless getter and no setter, so callers must always choose the sign handling
        ''' and cannot write the value through this class.
        ''' </summary>
        Public ReadOnly Property S44DedAceAttribuito(ByVal bolNegative As Boolean) As Long
            Get
                ' The caller's flag is passed through unchanged to GetFieldlong.
                Return GetFieldlong(Me(dt750_184.S44DedAceAttribuitoColumn), dt750_184.S44DedAceAttribuitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each Long amount follows the same pair: a read-write property that always reads with the
        ''' flag False, and a read-only overload that takes the flag. The two differ only in the
        ''' third argument to GetFieldlong, so the same stored value can come back differently
        ''' depending on which one is called.
        ''' </summary>
        Public Property S44DedAceCeduto() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceCedutoColumn), dt750_184.S44DedAceCedutoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes go only through this parameterless form, because the overload with the
                ' flag is read-only. The value is handed to SetField as given, with no flag
                ' involved on the way in.
                SetField(Me(dt750_184.S44DedAceCedutoColumn), value, dt750_184.S44DedAceCedutoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic tells this overload apart from the property above by bridator parameter list
        ''' alone. Dropping the parameter would make it a duplicate of the read-write property and
        ''' would not compile.
        ''' </summary>
        Public ReadOnly Property S44DedAceCeduto(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceCedutoColumn), dt750_184.S44DedAceCedutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S44DedAceRimborso() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceRimborsoColumn), dt750_184.S44DedAceRimborsoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S44DedAceRimborsoColumn), value, dt750_184.S44DedAceRimborsoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S44DedAceRimborso(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceRimborsoColumn), dt750_184.S44DedAceRimborsoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S44DedAceTraspCons() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceTraspConsColumn), dt750_184.S44DedAceTraspConsColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S44DedAceTraspConsColumn), value, dt750_184.S44DedAceTraspConsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S44DedAceTraspCons(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceTraspConsColumn), dt750_184.S44DedAceTraspConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S44DedAceResiduo() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceResiduoColumn), dt750_184.S44DedAceResiduoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S44DedAceResiduoColumn), value, dt750_184.S44DedAceResiduoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S44DedAceResiduo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceResiduoColumn), dt750_184.S44DedAceResiduoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S44DedAceRiversato() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceRiversatoColumn), dt750_184.S44DedAceRiversatoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S44DedAceRiversatoColumn), value, dt750_184.S44DedAceRiversatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S44DedAceRiversato(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceRiversatoColumn), dt750_184.S44DedAceRiversatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Incr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45IncrColumn), dt750_184.S45IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45IncrColumn), value, dt750_184.S45IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45IncrColumn), dt750_184.S45IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Decr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45DecrColumn), dt750_184.S45DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45DecrColumn), value, dt750_184.S45DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45DecrColumn), dt750_184.S45DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rid() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RidColumn), dt750_184.S45RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45RidColumn), value, dt750_184.S45RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Rid(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RidColumn), dt750_184.S45RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Diff() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45DiffColumn), dt750_184.S45DiffColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45DiffColumn), value, dt750_184.S45DiffColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45DiffColumn), dt750_184.S45DiffColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45PatrNetto() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45PatrNettoColumn), dt750_184.S45PatrNettoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45PatrNettoColumn), value, dt750_184.S45PatrNettoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45PatrNetto(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45PatrNettoColumn), dt750_184.S45PatrNettoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45MinImp() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45MinImpColumn), dt750_184.S45MinImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45MinImpColumn), value, dt750_184.S45MinImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45MinImp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45MinImpColumn), dt750_184.S45MinImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rend() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendColumn), dt750_184.S45RendColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45RendColumn), value, dt750_184.S45RendColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Rend(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendColumn), dt750_184.S45RendColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text field, read through GetFieldString. It has no flag overload because the flag exists
        ''' only on the Long readers.
        ''' </summary>
        Public Property S45CodFis() As String
            Get
                Return GetFieldString(Me(dt750_184.S45CodFisColumn), dt750_184.S45CodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S45CodFisColumn), value, dt750_184.S45CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property S45RendAttr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendAttrColumn), dt750_184.S45RendAttrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45RendAttrColumn), value, dt750_184.S45RendAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45RendAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendAttrColumn), dt750_184.S45RendAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45c10() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45c10Column), dt750_184.S45c10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45c10Column), value, dt750_184.S45c10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45c10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45c10Column), dt750_184.S45c10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45RendTot() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendTotColumn), dt750_184.S45RendTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45RendTotColumn), value, dt750_184.S45RendTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45RendTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendTotColumn), dt750_184.S45RendTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45EccCreIrap() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45EccCreIrapColumn), dt750_184.S45EccCreIrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45EccCreIrapColumn), value, dt750_184.S45EccCreIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45EccCreIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45EccCreIrapColumn), dt750_184.S45EccCreIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45EccAttr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45EccAttrColumn), dt750_184.S45EccAttrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45EccAttrColumn), value, dt750_184.S45EccAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45EccAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45EccAttrColumn), dt750_184.S45EccAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is a text field, although the Long columns around it have similar positional names.
        ''' The property type only decides which reader is called and what SetField is given, while
        ''' the column itself is defined on the table. Changing one without the other leaves them
        ''' out of step.
        ''' </summary>
        Public Property S45c14() As String
            Get
                Return GetFieldString(Me(dt750_184.S45c14Column), dt750_184.S45c14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S45c14Column), value, dt750_184.S45c14Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short field, read through GetFieldShort and without a flag overload. With Option Strict
        ''' Off, assigning a Long or Integer outside the Short range converts implicitly at the call
        ''' site and throws OverflowException there, before SetField is reached.
        ''' </summary>
        Public Property S46c1() As Short
            Get
                Return GetFieldShort(Me(dt750_184.S46c1Column), dt750_184.S46c1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_184.S46c1Column), value, dt750_184.S46c1Column.ColumnName)
            End Set
        End Property

        Public Property S46c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c2Column), dt750_184.S46c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S46c2Column), value, dt750_184.S46c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c2Column), dt750_184.S46c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c3Column), dt750_184.S46c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S46c3Column), value, dt750_184.S46c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c3Column), dt750_184.S46c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c4Column), dt750_184.S46c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S46c4Column), value, dt750_184.S46c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c4Column), dt750_184.S46c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Last Long amount in the row. Unlike S46c2 to S46c4 it has no flag overload, so through
        ''' this class it is only ever read with the flag False.
        ''' </summary>
        Public Property S46c5() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c5Column), dt750_184.S46c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S46c5Column), value, dt750_184.S46c5Column.ColumnName)
            End Set
        End Property

    End Class

End Class
