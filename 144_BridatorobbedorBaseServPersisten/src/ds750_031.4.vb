Partial Public Class ds750_031
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_031Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Every field in this row comes as a pair. The read-write property's getter always passes
        ''' False as the negative-value flag. A read-only overload of the same name takes that flag
        ''' from the caller. Both read the same column, so the two differ only in the flag handed to
        ''' GetFieldlong.
        ''' </summary>
        Public Property EC15_ValCiv() As Long
            Get
                ' The column object selects the cell, and bridator ColumnName is passed alongside the
                ' value rather than a literal string. Renaming a column in the table therefore
                ' keeps these calls in step without touching this file.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_ValCivColumn), dt750_031.EC15_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Writes go only through this setter, which takes no flag. The flagged overload is
                ' ReadOnly and cannot be the target of an assignment.
                MyBase.SetField(MyBase.Item(dt750_031.EC15_ValCivColumn), Value, dt750_031.EC15_ValCivColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB picks between the two by the argument list. EC15_ValCiv reads with False, while
        ''' EC15_ValCiv(True) passes True. EC15_ValCiv(False) makes exactly the same call as the
        ''' parameterless form.
        ''' </summary>
        Public ReadOnly Property EC15_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative goes to GetFieldlong unchanged. Any special treatment of negative
                ' values happens there, not in this row.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_ValCivColumn), dt750_031.EC15_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The getter, the setter and the flagged overload of one field must all name the same
        ''' ...Column. Every column here is read as Long, so an accessor left pointing at another
        ''' column would compile and silently read or write the wrong field.
        ''' </summary>
        Public Property EC15_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_ValFisColumn), dt750_031.EC15_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC15_ValFisColumn), Value, dt750_031.EC15_ValFisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC15_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_ValFisColumn), dt750_031.EC15_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC15_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_EccResiduaColumn), dt750_031.EC15_EccResiduaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC15_EccResiduaColumn), Value, dt750_031.EC15_EccResiduaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC15_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_EccResiduaColumn), dt750_031.EC15_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The EC16 to EC19 fields repeat the EC15 contract. When adding or copying a field, keep
        ''' the parameterless getter at False and the flagged overload read-only.
        ''' </summary>
        Public Property EC16_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_EccPregColumn), dt750_031.EC16_EccPregColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_EccPregColumn), Value, dt750_031.EC16_EccPregColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_EccPregColumn), dt750_031.EC16_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC16_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_DecColumn), dt750_031.EC16_DecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_DecColumn), Value, dt750_031.EC16_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_DecColumn), dt750_031.EC16_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC16_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_ValCivColumn), dt750_031.EC16_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_ValCivColumn), Value, dt750_031.EC16_ValCivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_ValCivColumn), dt750_031.EC16_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC16_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_ValFisColumn), dt750_031.EC16_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_ValFisColumn), Value, dt750_031.EC16_ValFisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_ValFisColumn), dt750_031.EC16_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC16_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_EccResiduaColumn), dt750_031.EC16_EccResiduaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_EccResiduaColumn), Value, dt750_031.EC16_EccResiduaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_EccResiduaColumn), dt750_031.EC16_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC17_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_EccPregColumn), dt750_031.EC17_EccPregColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_EccPregColumn), Value, dt750_031.EC17_EccPregColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_EccPregColumn), dt750_031.EC17_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC17_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_DecColumn), dt750_031.EC17_DecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_DecColumn), Value, dt750_031.EC17_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_DecColumn), dt750_031.EC17_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC17_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_ValCivColumn), dt750_031.EC17_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_ValCivColumn), Value, dt750_031.EC17_ValCivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_ValCivColumn), dt750_031.EC17_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC17_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_ValFisColumn), dt750_031.EC17_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_ValFisColumn), Value, dt750_031.EC17_ValFisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_ValFisColumn), dt750_031.EC17_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC17_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_EccResiduaColumn), dt750_031.EC17_EccResiduaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_EccResiduaColumn), Value, dt750_031.EC17_EccResiduaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_EccResiduaColumn), dt750_031.EC17_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC18_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_EccPregColumn), dt750_031.EC18_EccPregColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_EccPregColumn), Value, dt750_031.EC18_EccPregColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_EccPregColumn), dt750_031.EC18_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC18_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_DecColumn), dt750_031.EC18_DecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_DecColumn), Value, dt750_031.EC18_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_DecColumn), dt750_031.EC18_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC18_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_ValCivColumn), dt750_031.EC18_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_ValCivColumn), Value, dt750_031.EC18_ValCivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_ValCivColumn), dt750_031.EC18_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC18_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_ValFisColumn), dt750_031.EC18_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_ValFisColumn), Value, dt750_031.EC18_ValFisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_ValFisColumn), dt750_031.EC18_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC18_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_EccResiduaColumn), dt750_031.EC18_EccResiduaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_EccResiduaColumn), Value, dt750_031.EC18_EccResiduaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_EccResiduaColumn), dt750_031.EC18_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC19_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_EccPregColumn), dt750_031.EC19_EccPregColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC19_EccPregColumn), Value, dt750_031.EC19_EccPregColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC19_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_EccPregColumn), dt750_031.EC19_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC19_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_DecColumn), dt750_031.EC19_DecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC19_DecColumn), Value, dt750_031.EC19_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC19_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_DecColumn), dt750_031.EC19_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC19_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_ValCivColumn), dt750_031.EC19_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC19_ValCivColumn), Value, dt750_031.EC19_ValCivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC19_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_ValCivColumn), dt750_031.EC19_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EC19_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_ValFisColumn), dt750_031.EC19_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC19_ValFisColumn), Value, dt750_031.EC19_ValFisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC19_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_ValFisColumn), dt750_031.EC19_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
