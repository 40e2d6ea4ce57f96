Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This total offers only the flagged read form; the caller's flag is passed straight
        ''' through, so the same stored amount can come back with or without negative-sign handling.
        ''' </summary>
        Public ReadOnly Property F31_AltreVarAumTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F31_AltreVarAumTOTColumn), dt750_355.F31_AltreVarAumTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The total is stored exactly as assigned; nothing in this accessor derives it from the
        ''' component fields, so it does not change when those fields change.
        ''' </summary>
        Public Property F32_VarAumTOT As Long
            Get
                ' The plain getter always passes False, so reading without an argument gives the
                ' same result as calling the flagged overload with False.
                Return GetFieldlong(Me(dt750_355.F32_VarAumTOTColumn), dt750_355.F32_VarAumTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes carry no sign flag: the Long is handed to SetField unchanged, and any
                ' negative-sign handling applies only on the flagged read path.
                SetField(Me(dt750_355.F32_VarAumTOTColumn), value, dt750_355.F32_VarAumTOTColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Visual Basic overloads the property by bridator parameter list, so F32_VarAumTOT(True) picks
        ''' this read-only form and a bare F32_VarAumTOT picks the read/write form above; both read
        ''' the same column.
        ''' </summary>
        Public ReadOnly Property F32_VarAumTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F32_VarAumTOTColumn), dt750_355.F32_VarAumTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _c1 field and F34_PlusvDim below are separate columns; setting one never updates the
        ''' other.
        ''' </summary>
        Public Property F34_PlusvDim_c1 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F34_PlusvDim_c1Column), dt750_355.F34_PlusvDim_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F34_PlusvDim_c1Column), value, dt750_355.F34_PlusvDim_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F34_PlusvDim_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F34_PlusvDim_c1Column), dt750_355.F34_PlusvDim_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same pattern as the _c1 field: the setter writes only bridator own column, and the flagged
        ''' overload reads that same column.
        ''' </summary>
        Public Property F34_PlusvDim As Long
            Get
                Return GetFieldlong(Me(dt750_355.F34_PlusvDimColumn), dt750_355.F34_PlusvDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F34_PlusvDimColumn), value, dt750_355.F34_PlusvDimColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F34_PlusvDim(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F34_PlusvDimColumn), dt750_355.F34_PlusvDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The column object selects the cell, and bridator ColumnName is also passed to the helpers;
        ''' renaming the column in the table definition changes that name here as well.
        ''' </summary>
        Public Property F35_ContrDim As Long
            Get
                Return GetFieldlong(Me(dt750_355.F35_ContrDimColumn), dt750_355.F35_ContrDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F35_ContrDimColumn), value, dt750_355.F35_ContrDimColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F35_ContrDim(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F35_ContrDimColumn), dt750_355.F35_ContrDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F36_UtiPar As Long
            Get
                Return GetFieldlong(Me(dt750_355.F36_UtiParColumn), dt750_355.F36_UtiParColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F36_UtiParColumn), value, dt750_355.F36_UtiParColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F36_UtiPar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F36_UtiParColumn), dt750_355.F36_UtiParColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F37_PerdMarittUnico As Long
            Get
                Return GetFieldlong(Me(dt750_355.F37_PerdMarittUnicoColumn), dt750_355.F37_PerdMarittUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F37_PerdMarittUnicoColumn), value, dt750_355.F37_PerdMarittUnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F37_PerdMarittUnico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F37_PerdMarittUnicoColumn), dt750_355.F37_PerdMarittUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F39_ProvImmNoStrum As Long
            Get
                Return GetFieldlong(Me(dt750_355.F39_ProvImmNoStrumColumn), dt750_355.F39_ProvImmNoStrumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F39_ProvImmNoStrumColumn), value, dt750_355.F39_ProvImmNoStrumColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F39_ProvImmNoStrum(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F39_ProvImmNoStrumColumn), dt750_355.F39_ProvImmNoStrumColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is also stored as assigned and is not computed here from any other field of
        ''' this row.
        ''' </summary>
        Public Property F40_UtiCompTOT As Long
            Get
                Return GetFieldlong(Me(dt750_355.F40_UtiCompTOTColumn), dt750_355.F40_UtiCompTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F40_UtiCompTOTColumn), value, dt750_355.F40_UtiCompTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F40_UtiCompTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F40_UtiCompTOTColumn), dt750_355.F40_UtiCompTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C1, C2 and C4 are three independent columns that share one accessor pattern; none of
        ''' them is derived from the others in this class.
        ''' </summary>
        Public Property F43_SpRapprDedC1 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC1Column), dt750_355.F43_SpRapprDedC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F43_SpRapprDedC1Column), value, dt750_355.F43_SpRapprDedC1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F43_SpRapprDedC1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC1Column), dt750_355.F43_SpRapprDedC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F43_SpRapprDedC2 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC2Column), dt750_355.F43_SpRapprDedC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F43_SpRapprDedC2Column), value, dt750_355.F43_SpRapprDedC2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F43_SpRapprDedC2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC2Column), dt750_355.F43_SpRapprDedC2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F43_SpRapprDedC4 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC4Column), dt750_355.F43_SpRapprDedC4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F43_SpRapprDedC4Column), value, dt750_355.F43_SpRapprDedC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F43_SpRapprDedC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC4Column), dt750_355.F43_SpRapprDedC4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The read/write form and bridator flagged overload must name the same column; pointing one of
        ''' them at a different column would make reads and writes disagree.
        ''' </summary>
        Public Property F44_ProvNoCompUnico As Long
            Get
                Return GetFieldlong(Me(dt750_355.F44_ProvNoCompUnicoColumn), dt750_355.F44_ProvNoCompUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F44_ProvNoCompUnicoColumn), value, dt750_355.F44_ProvNoCompUnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F44_ProvNoCompUnico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F44_ProvNoCompUnicoColumn), dt750_355.F44_ProvNoCompUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F45_DiffCambiDim As Long
            Get
                Return GetFieldlong(Me(dt750_355.F45_DiffCambiDimColumn), dt750_355.F45_DiffCambiDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F45_DiffCambiDimColumn), value, dt750_355.F45_DiffCambiDimColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F45_DiffCambiDim(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F45_DiffCambiDimColumn), dt750_355.F45_DiffCambiDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _Blac and _Unic amounts are kept in separate columns, each with bridator own setter and
        ''' flagged reader.
        ''' </summary>
        Public Property F46_PlusvPartEs_Blac As Long
            Get
                Return GetFieldlong(Me(dt750_355.F46_PlusvPartEs_BlacColumn), dt750_355.F46_PlusvPartEs_BlacColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F46_PlusvPartEs_BlacColumn), value, dt750_355.F46_PlusvPartEs_BlacColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F46_PlusvPartEs_Blac(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F46_PlusvPartEs_BlacColumn), dt750_355.F46_PlusvPartEs_BlacColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F46_PlusvPartEs_Unic As Long
            Get
                Return GetFieldlong(Me(dt750_355.F46_PlusvPartEs_UnicColumn), dt750_355.F46_PlusvPartEs_UnicColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F46_PlusvPartEs_UnicColumn), value, dt750_355.F46_PlusvPartEs_UnicColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F46_PlusvPartEs_Unic(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F46_PlusvPartEs_UnicColumn), dt750_355.F46_PlusvPartEs_UnicColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _Black and _Unico amounts are likewise independent columns; writing one leaves the
        ''' other unchanged.
        ''' </summary>
        Public Property F47_DivEsclusi_Black As Long
            Get
                Return GetFieldlong(Me(dt750_355.F47_DivEsclusi_BlackColumn), dt750_355.F47_DivEsclusi_BlackColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F47_DivEsclusi_BlackColumn), value, dt750_355.F47_DivEsclusi_BlackColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F47_DivEsclusi_Black(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F47_DivEsclusi_BlackColumn), dt750_355.F47_DivEsclusi_BlackColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F47_DivEsclusi_Unico As Long
            Get
                Return GetFieldlong(Me(dt750_355.F47_DivEsclusi_UnicoColumn), dt750_355.F47_DivEsclusi_UnicoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F47_DivEsclusi_UnicoColumn), value, dt750_355.F47_DivEsclusi_UnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F47_DivEsclusi_Unico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F47_DivEsclusi_UnicoColumn), dt750_355.F47_DivEsclusi_UnicoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F48_UtiPrivUnico As Long
            Get
                Return GetFieldlong(Me(dt750_355.F48_UtiPrivUnicoColumn), dt750_355.F48_UtiPrivUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F48_UtiPrivUnicoColumn), value, dt750_355.F48_UtiPrivUnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F48_UtiPrivUnico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F48_UtiPrivUnicoColumn), dt750_355.F48_UtiPrivUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The three F50 fields each map to their own column; values are whole numbers held as
        ''' Long, so any fractional amount must be rounded before it is assigned.
        ''' </summary>
        Public Property F50_BonusCapEsente As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_BonusCapEsenteColumn), dt750_355.F50_BonusCapEsenteColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F50_BonusCapEsenteColumn), value, dt750_355.F50_BonusCapEsenteColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F50_BonusCapEsente(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_BonusCapEsenteColumn), dt750_355.F50_BonusCapEsenteColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The flagged overload returns this column's value with the caller's sign handling; the
        ''' plain getter is equivalent to passing False.
        ''' </summary>
        Public Property F50_PatentBox_c2 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_PatentBox_c2Column), dt750_355.F50_PatentBox_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F50_PatentBox_c2Column), value, dt750_355.F50_PatentBox_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F50_PatentBox_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_PatentBox_c2Column), dt750_355.F50_PatentBox_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F50_EsenteDoc As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_EsenteDocColumn), dt750_355.F50_EsenteDocColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F50_EsenteDocColumn), value, dt750_355.F50_EsenteDocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F50_EsenteDoc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_EsenteDocColumn), dt750_355.F50_EsenteDocColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
