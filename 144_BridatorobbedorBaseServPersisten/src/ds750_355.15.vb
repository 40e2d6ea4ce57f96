Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_355
    Inherits DataSetBase

    Partial Public Class _750_355Row
        Inherits DataRowBase

        ''' <summary>
        ''' This column has only the sign-selectable read. The class declares no plain getter and no
        ''' setter for it.
        ''' </summary>
        Public ReadOnly Property F61_ErogLib_c2(bolNegative As Boolean) As Int64
            Get
                ' The cell and the column name both come from the same column object. When adding
                ' an accessor by copying one, change every column reference together. Otherwise
                ' the helper gets the cell of one column with the name of another.
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F61_ErogLib_c2Column), dt750_355.F61_ErogLib_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount column appears twice: as a read/write property and as a read-only overload
        ''' taking bolNegative. VB picks between them by the argument list, so both can share the
        ''' name.
        ''' </summary>
        Public Property F62_ProvEse_c2() As Int64
            Get
                ' The plain getter always passes False. It returns the same as calling the
                ' overload with bolNegative set to False.
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F62_ProvEse_c2Column), dt750_355.F62_ProvEse_c2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                ' The setter takes no sign flag and passes value to SetField as given. Callers
                ' must supply the value in the sign the column stores, not the sign they read it
                ' with.
                MyBase.SetField(MyBase.Item(dt750_355.F62_ProvEse_c2Column), value, dt750_355.F62_ProvEse_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F62_ProvEse_c2(bolNegative As Boolean) As Int64
            Get
                ' bolNegative is passed straight to GetFieldLong. This class does no sign handling
                ' of bridator own.
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F62_ProvEse_c2Column), dt750_355.F62_ProvEse_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F63_ReddPerd_EncSpPf() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F63_ReddPerd_EncSpPfColumn), dt750_355.F63_ReddPerd_EncSpPfColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F63_ReddPerd_EncSpPfColumn), value, dt750_355.F63_ReddPerd_EncSpPfColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F63_ReddPerd_EncSpPf(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F63_ReddPerd_EncSpPfColumn), dt750_355.F63_ReddPerd_EncSpPfColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F64_PerdPeriodoSP() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdPeriodoSPColumn), dt750_355.F64_PerdPeriodoSPColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F64_PerdPeriodoSPColumn), value, dt750_355.F64_PerdPeriodoSPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F64_PerdPeriodoSP(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdPeriodoSPColumn), dt750_355.F64_PerdPeriodoSPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F64_PerdTrasfLim() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasfLimColumn), dt750_355.F64_PerdTrasfLimColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F64_PerdTrasfLimColumn), value, dt750_355.F64_PerdTrasfLimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F64_PerdTrasfLim(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasfLimColumn), dt750_355.F64_PerdTrasfLimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F64_PerdTrasfPiena() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasfPienaColumn), dt750_355.F64_PerdTrasfPienaColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F64_PerdTrasfPienaColumn), value, dt750_355.F64_PerdTrasfPienaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F64_PerdTrasfPiena(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasfPienaColumn), dt750_355.F64_PerdTrasfPienaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Nothing in this class derives the total from the other F64 columns. It holds only what
        ''' was last set, so it is kept in step only by whoever writes it.
        ''' </summary>
        Public Property F64_PerdTrasf_TOT() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasf_TOTColumn), dt750_355.F64_PerdTrasf_TOTColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F64_PerdTrasf_TOTColumn), value, dt750_355.F64_PerdTrasf_TOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F64_PerdTrasf_TOT(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasf_TOTColumn), dt750_355.F64_PerdTrasf_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F65_ACE_SP() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F65_ACE_SPColumn), dt750_355.F65_ACE_SPColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F65_ACE_SPColumn), value, dt750_355.F65_ACE_SPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F65_ACE_SP(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F65_ACE_SPColumn), dt750_355.F65_ACE_SPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F66_Reddito_ENC_PF() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F66_Reddito_ENC_PFColumn), dt750_355.F66_Reddito_ENC_PFColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F66_Reddito_ENC_PFColumn), value, dt750_355.F66_Reddito_ENC_PFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F66_Reddito_ENC_PF(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F66_Reddito_ENC_PFColumn), dt750_355.F66_Reddito_ENC_PFColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' GetFieldShort takes no sign flag, so this column has no bolNegative overload. The setter
        ''' accepts only -32768 to 32767, and a wider value must be narrowed before it is assigned.
        ''' </summary>
        Public Property F130_Art167() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_355.F130_Art167Column), dt750_355.F130_Art167Column.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Art167Column), value, dt750_355.F130_Art167Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String columns go through GetFieldString and have no sign option or overload.
        ''' </summary>
        Public Property F130_CodIdEst() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_355.F130_CodIdEstColumn), dt750_355.F130_CodIdEstColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dt750_355.F130_CodIdEstColumn), value, dt750_355.F130_CodIdEstColumn.ColumnName)
            End Set
        End Property

        Public Property F130_CodEst() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_355.F130_CodEstColumn), dt750_355.F130_CodEstColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dt750_355.F130_CodEstColumn), value, dt750_355.F130_CodEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Periodo columns are declared from 5 down to 1. The order has no effect, since each
        ''' accessor names bridator own column.
        ''' </summary>
        Public Property F130_Periodo5() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo5Column), dt750_355.F130_Periodo5Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo5Column), value, dt750_355.F130_Periodo5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo5(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo5Column), dt750_355.F130_Periodo5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_Periodo4() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo4Column), dt750_355.F130_Periodo4Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo4Column), value, dt750_355.F130_Periodo4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo4(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo4Column), dt750_355.F130_Periodo4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_Periodo3() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo3Column), dt750_355.F130_Periodo3Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo3Column), value, dt750_355.F130_Periodo3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo3(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo3Column), dt750_355.F130_Periodo3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_Periodo2() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo2Column), dt750_355.F130_Periodo2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo2Column), value, dt750_355.F130_Periodo2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo2(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo2Column), dt750_355.F130_Periodo2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_Periodo1() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo1Column), dt750_355.F130_Periodo1Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo1Column), value, dt750_355.F130_Periodo1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo1(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo1Column), dt750_355.F130_Periodo1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_PerdNetta() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaColumn), dt750_355.F130_PerdNettaColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_PerdNettaColumn), value, dt750_355.F130_PerdNettaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_PerdNetta(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaColumn), dt750_355.F130_PerdNettaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_PerdNettaRic() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaRicColumn), dt750_355.F130_PerdNettaRicColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_PerdNettaRicColumn), value, dt750_355.F130_PerdNettaRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_PerdNettaRic(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaRicColumn), dt750_355.F130_PerdNettaRicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_ReddImp() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_ReddImpColumn), dt750_355.F130_ReddImpColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_ReddImpColumn), value, dt750_355.F130_ReddImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_ReddImp(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_ReddImpColumn), dt750_355.F130_ReddImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_PerdNettaRes() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaResColumn), dt750_355.F130_PerdNettaResColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_PerdNettaResColumn), value, dt750_355.F130_PerdNettaResColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_PerdNettaRes(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaResColumn), dt750_355.F130_PerdNettaResColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_PerdNettaResTr() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaResTrColumn), dt750_355.F130_PerdNettaResTrColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_PerdNettaResTrColumn), value, dt750_355.F130_PerdNettaResTrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_PerdNettaResTr(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaResTrColumn), dt750_355.F130_PerdNettaResTrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like the other string columns, this one is stored and returned without any sign
        ''' handling.
        ''' </summary>
        Public Property F130_CodFis() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_355.F130_CodFisColumn), dt750_355.F130_CodFisColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dt750_355.F130_CodFisColumn), value, dt750_355.F130_CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumCod41() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_355.F31_VarAumCod41Column), dt750_355.F31_VarAumCod41Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dt750_355.F31_VarAumCod41Column), value, dt750_355.F31_VarAumCod41Column.ColumnName)
            End Set
        End Property

    End Class

End Class
