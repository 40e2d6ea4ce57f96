Option Strict Off
Option Explicit On


Partial Public Class ds750_358
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_358Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        '_G23_BonusCap
        Public ReadOnly Property G23_BonusCap(bolNegative As Boolean) As Long
            Get
                ' In this class only this overload reads the column, and it takes bolNegative, so
                ' every caller has to choose the sign handling explicitly. No property in this
                ' class writes the column.
                Return GetFieldlong(Me(dt750_358.G23_BonusCapColumn), dt750_358.G23_BonusCapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_PatentBox_c2
        Public Property [G23_PatentBox_c2]() As Long
            Get
                ' The parameterless getter always passes False, so it returns the same value as
                ' G23_PatentBox_c2(False). Use the overload below with True when a negative amount
                ' has to come through.
                Return GetFieldlong(Me(dt750_358.G23_PatentBox_c2Column), dt750_358.G23_PatentBox_c2Column.ColumnName, False)
            End Get
            Set
                ' Writes go only through this parameterless property, because the overload taking
                ' bolNegative is ReadOnly. The value and the column name both come from the same
                ' column object, so the two can never refer to different columns.
                [SetField](Me(dt750_358.G23_PatentBox_c2Column), value, dt750_358.G23_PatentBox_c2Column.ColumnName)
            End Set
        End Property
        
        'G23_PatentBox_c2
        Public ReadOnly Property G23_PatentBox_c2(bolNegative As Boolean) As Long
            Get
                ' This shares bridator name with the read-write property, and VB picks this one when an
                ' argument is given. G23_PatentBox_c2(True) can therefore be read but never
                ' assigned.
                Return GetFieldlong(Me(dt750_358.G23_PatentBox_c2Column), dt750_358.G23_PatentBox_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsenteDoc
        Public Property [G23_EsenteDoc]() As Long
            Get
                ' Every pair below follows the same rule as G23_PatentBox_c2. Both getters and the
                ' setter must name the same column in all three calls. Otherwise a value written
                ' through one property would be read back from another field.
                Return GetFieldlong(Me(dt750_358.G23_EsenteDocColumn), dt750_358.G23_EsenteDocColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsenteDocColumn), value, dt750_358.G23_EsenteDocColumn.ColumnName)
            End Set
        End Property
        
        'G23_EsenteDoc
        Public ReadOnly Property G23_EsenteDoc(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteDocColumn), dt750_358.G23_EsenteDocColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsenteImpSocC3
        Public Property [G23_EsenteImpSocC3]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteImpSocC3Column), dt750_358.G23_EsenteImpSocC3Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsenteImpSocC3Column), value, dt750_358.G23_EsenteImpSocC3Column.ColumnName)
            End Set
        End Property
        
        'G23_EsenteImpSocC3
        Public ReadOnly Property G23_EsenteImpSocC3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteImpSocC3Column), dt750_358.G23_EsenteImpSocC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsenteNaviInt
        Public Property [G23_EsenteNaviInt]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteNaviIntColumn), dt750_358.G23_EsenteNaviIntColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsenteNaviIntColumn), value, dt750_358.G23_EsenteNaviIntColumn.ColumnName)
            End Set
        End Property
        
        'G23_EsenteNaviInt
        Public ReadOnly Property G23_EsenteNaviInt(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteNaviIntColumn), dt750_358.G23_EsenteNaviIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsNaviIntPlus
        Public Property G23_EsNaviIntPlus() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsNaviIntPlusColumn), dt750_358.G23_EsNaviIntPlusColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsNaviIntPlusColumn), value, dt750_358.G23_EsNaviIntPlusColumn.ColumnName)
            End Set
        End Property
        
        'G23_EsNaviIntPlus
        Public ReadOnly Property G23_EsNaviIntPlus(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsNaviIntPlusColumn), dt750_358.G23_EsNaviIntPlusColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsNaviPescaC3
        Public Property G23_EsNaviPescaC3() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsNaviPescaC3Column), dt750_358.G23_EsNaviPescaC3Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsNaviPescaC3Column), value, dt750_358.G23_EsNaviPescaC3Column.ColumnName)
            End Set
        End Property
        
        'G23_EsNaviPescaC3
        Public ReadOnly Property G23_EsNaviPescaC3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsNaviPescaC3Column), dt750_358.G23_EsNaviPescaC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        '_G23_ReddDetTOT
        Public Property G23_ReddDetTOT() As Long
            Get
                ' This total is stored like any other field. Nothing in this class adds up the G23
                ' amounts, so whatever writes it has to keep it in step with them.
                Return GetFieldlong(Me(dt750_358.G23_ReddDetTOTColumn), dt750_358.G23_ReddDetTOTColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_ReddDetTOTColumn), value, dt750_358.G23_ReddDetTOTColumn.ColumnName)
            End Set
        End Property
        
        '_G23_ReddDetTOT
        Public ReadOnly Property G23_ReddDetTOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_ReddDetTOTColumn), dt750_358.G23_ReddDetTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '_G24_TotCompNeg
        Public Property G24_TotCompNeg() As Long
            Get
                ' The parameterless read passes False even though this field holds offsetting
                ' losses. Read it with True wherever a negative stored amount must be kept.
                Return GetFieldlong(Me(dt750_358.G24_TotCompNegColumn), dt750_358.G24_TotCompNegColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G24_TotCompNegColumn), value, dt750_358.G24_TotCompNegColumn.ColumnName)
            End Set
        End Property
        
        '_G24_TotCompNeg
        Public ReadOnly Property G24_TotCompNeg(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G24_TotCompNegColumn), dt750_358.G24_TotCompNegColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G25_Differenza
        Public Property [G25_Differenza]() As Long
            Get
                ' The difference is stored, not computed from the rows above. A change to
                ' G23_ReddDetTOT or G24_TotCompNeg leaves this field unchanged until it is written
                ' again.
                Return GetFieldlong(Me(dt750_358.G25_DifferenzaColumn), dt750_358.G25_DifferenzaColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G25_DifferenzaColumn), value, dt750_358.G25_DifferenzaColumn.ColumnName)
            End Set
        End Property
        
        'G25_Differenza
        Public ReadOnly Property G25_Differenza(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G25_DifferenzaColumn), dt750_358.G25_DifferenzaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G26_ReddPart_c3
        Public Property [G26_ReddPart_c3]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G26_ReddPart_c3Column), dt750_358.G26_ReddPart_c3Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G26_ReddPart_c3Column), value, dt750_358.G26_ReddPart_c3Column.ColumnName)
            End Set
        End Property
        
        'G26_ReddPart_c3
        Public ReadOnly Property G26_ReddPart_c3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G26_ReddPart_c3Column), dt750_358.G26_ReddPart_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G26_ReddPart_TOT
        Public Property G26_ReddPart_TOT() As Long
            Get
                ' This total is stored, not derived here from G26_ReddPart_c3 or any other field.
                Return GetFieldlong(Me(dt750_358.G26_ReddPart_TOTColumn), dt750_358.G26_ReddPart_TOTColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G26_ReddPart_TOTColumn), value, dt750_358.G26_ReddPart_TOTColumn.ColumnName)
            End Set
        End Property
        
        'G26_ReddPart_TOT
        Public ReadOnly Property G26_ReddPart_TOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G26_ReddPart_TOTColumn), dt750_358.G26_ReddPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G27_PerdPart_TOT
        Public Property G27_PerdPart_TOT() As Long
            Get
                ' This total is stored like the others, and nothing in this class computes it.
                Return GetFieldlong(Me(dt750_358.G27_PerdPart_TOTColumn), dt750_358.G27_PerdPart_TOTColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G27_PerdPart_TOTColumn), value, dt750_358.G27_PerdPart_TOTColumn.ColumnName)
            End Set
        End Property
        
        'G27_PerdPart_TOT
        Public ReadOnly Property G27_PerdPart_TOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G27_PerdPart_TOTColumn), dt750_358.G27_PerdPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G28_PerditeNoComp
        Public Property G28_PerditeNoComp() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G28_PerditeNoCompColumn), dt750_358.G28_PerditeNoCompColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G28_PerditeNoCompColumn), value, dt750_358.G28_PerditeNoCompColumn.ColumnName)
            End Set
        End Property
        
        'G28_PerditeNoComp
        Public ReadOnly Property G28_PerditeNoComp(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G28_PerditeNoCompColumn), dt750_358.G28_PerditeNoCompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G28_ReddLordo_c2
        Public Property [G28_ReddLordo_c2]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G28_ReddLordo_c2Column), dt750_358.G28_ReddLordo_c2Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G28_ReddLordo_c2Column), value, dt750_358.G28_ReddLordo_c2Column.ColumnName)
            End Set
        End Property
        
        'G28_ReddLordo_c2
        Public ReadOnly Property G28_ReddLordo_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G28_ReddLordo_c2Column), dt750_358.G28_ReddLordo_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G29_ErogLib_c2
        Public Property [G29_ErogLib_c2]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G29_ErogLib_c2Column), dt750_358.G29_ErogLib_c2Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G29_ErogLib_c2Column), value, dt750_358.G29_ErogLib_c2Column.ColumnName)
            End Set
        End Property
        
        'G29_ErogLib_c2
        Public ReadOnly Property G29_ErogLib_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G29_ErogLib_c2Column), dt750_358.G29_ErogLib_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G30_ProvEse_c2
        Public Property [G30_ProvEse_c2]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G30_ProvEse_c2Column), dt750_358.G30_ProvEse_c2Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G30_ProvEse_c2Column), value, dt750_358.G30_ProvEse_c2Column.ColumnName)
            End Set
        End Property
        
        'G30_ProvEse_c2
        Public ReadOnly Property G30_ProvEse_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G30_ProvEse_c2Column), dt750_358.G30_ProvEse_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G31_ReddPerd_EncSpPf
        Public Property [G31_ReddPerd_EncSpPf]() As Long
            Get
                ' The column holds either an income or a loss amount, so the parameterless
                ' getter's fixed False may not suit it. Use G31_ReddPerd_EncSpPf(True) when the
                ' sign matters.
                Return GetFieldlong(Me(dt750_358.G31_ReddPerd_EncSpPfColumn), dt750_358.G31_ReddPerd_EncSpPfColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G31_ReddPerd_EncSpPfColumn), value, dt750_358.G31_ReddPerd_EncSpPfColumn.ColumnName)
            End Set
        End Property
        
        'G31_ReddPerd_EncSpPf
        Public ReadOnly Property G31_ReddPerd_EncSpPf(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G31_ReddPerd_EncSpPfColumn), dt750_358.G31_ReddPerd_EncSpPfColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G32_PerdPeriodoSP
        Public Property G32_PerdPeriodoSP() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdPeriodoSPColumn), dt750_358.G32_PerdPeriodoSPColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G32_PerdPeriodoSPColumn), value, dt750_358.G32_PerdPeriodoSPColumn.ColumnName)
            End Set
        End Property
        
        'G32_PerdPeriodoSP
        Public ReadOnly Property G32_PerdPeriodoSP(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdPeriodoSPColumn), dt750_358.G32_PerdPeriodoSPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G32_PerdTrasfLim
        Public Property G32_PerdTrasfLim() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasfLimColumn), dt750_358.G32_PerdTrasfLimColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G32_PerdTrasfLimColumn), value, dt750_358.G32_PerdTrasfLimColumn.ColumnName)
            End Set
        End Property
        
        'G32_PerdTrasfLim
        Public ReadOnly Property G32_PerdTrasfLim(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasfLimColumn), dt750_358.G32_PerdTrasfLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G32_PerdTrasfPiena
        Public Property G32_PerdTrasfPiena() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasfPienaColumn), dt750_358.G32_PerdTrasfPienaColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G32_PerdTrasfPienaColumn), value, dt750_358.G32_PerdTrasfPienaColumn.ColumnName)
            End Set
        End Property
        
        'G32_PerdTrasfPiena
        Public ReadOnly Property G32_PerdTrasfPiena(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasfPienaColumn), dt750_358.G32_PerdTrasfPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G32_PerdTrasf_TOT
        Public Property G32_PerdTrasf_TOT() As Long
            Get
                ' This total is stored independently of G32_PerdTrasfLim and G32_PerdTrasfPiena.
                ' Writing either of those does not update it, so the caller must write it as well.
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasf_TOTColumn), dt750_358.G32_PerdTrasf_TOTColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G32_PerdTrasf_TOTColumn), value, dt750_358.G32_PerdTrasf_TOTColumn.ColumnName)
            End Set
        End Property
        
        'G32_PerdTrasf_TOT
        Public ReadOnly Property G32_PerdTrasf_TOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasf_TOTColumn), dt750_358.G32_PerdTrasf_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
