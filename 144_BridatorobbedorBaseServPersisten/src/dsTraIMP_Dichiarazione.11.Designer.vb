Option Strict Off
Option Explicit On

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_035Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property AmmSpRic_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.AmmSpRic_CalcColumn), Me.dtIMP_035.AmmSpRic_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.AmmSpRic_CalcColumn), value, Me.dtIMP_035.AmmSpRic_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property AmmSpRic() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AmmSpRicColumn), Me.dtIMP_035.AmmSpRicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.AmmSpRicColumn), value, Me.dtIMP_035.AmmSpRicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AmmSpRic(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AmmSpRicColumn), Me.dtIMP_035.AmmSpRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S_AmmMarchi() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.S_AmmMarchiColumn), Me.dtIMP_035.S_AmmMarchiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.S_AmmMarchiColumn), value, Me.dtIMP_035.S_AmmMarchiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S_AmmMarchi(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.S_AmmMarchiColumn), Me.dtIMP_035.S_AmmMarchiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RecEccCalc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RecEccCalcColumn), Me.dtIMP_035.RecEccCalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RecEccCalcColumn), value, Me.dtIMP_035.RecEccCalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property RecEcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RecEccColumn), Me.dtIMP_035.RecEccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RecEccColumn), value, Me.dtIMP_035.RecEccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RecEcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RecEccColumn), Me.dtIMP_035.RecEccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Rip_01() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Rip_01Column), Me.dtIMP_035.Rip_01Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Rip_01Column), value, Me.dtIMP_035.Rip_01Column.ColumnName)
            End Set
        End Property
        
        Public Property Rip_02() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Rip_02Column), Me.dtIMP_035.Rip_02Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Rip_02Column), value, Me.dtIMP_035.Rip_02Column.ColumnName)
            End Set
        End Property
        
        Public Property AcqBeni() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AcqBeniColumn), Me.dtIMP_035.AcqBeniColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.AcqBeniColumn), value, Me.dtIMP_035.AcqBeniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AcqBeni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AcqBeniColumn), Me.dtIMP_035.AcqBeniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AmmTerFab() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AmmTerFabColumn), Me.dtIMP_035.AmmTerFabColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.AmmTerFabColumn), value, Me.dtIMP_035.AmmTerFabColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AmmTerFab(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AmmTerFabColumn), Me.dtIMP_035.AmmTerFabColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S_AmmMarchi_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.S_AmmMarchi_CalcColumn), Me.dtIMP_035.S_AmmMarchi_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.S_AmmMarchi_CalcColumn), value, Me.dtIMP_035.S_AmmMarchi_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property SaldiAttivi_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.SaldiAttivi_CalcColumn), Me.dtIMP_035.SaldiAttivi_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.SaldiAttivi_CalcColumn), value, Me.dtIMP_035.SaldiAttivi_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property SaldiAttivi() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.SaldiAttiviColumn), Me.dtIMP_035.SaldiAttiviColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.SaldiAttiviColumn), value, Me.dtIMP_035.SaldiAttiviColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldiAttivi(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.SaldiAttiviColumn), Me.dtIMP_035.SaldiAttiviColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiassoImpia_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RiassoImpia_CalcColumn), Me.dtIMP_035.RiassoImpia_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RiassoImpia_CalcColumn), value, Me.dtIMP_035.RiassoImpia_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiassoImpia() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoImpiaColumn), Me.dtIMP_035.RiassoImpiaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RiassoImpiaColumn), value, Me.dtIMP_035.RiassoImpiaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiassoImpia(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoImpiaColumn), Me.dtIMP_035.RiassoImpiaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiassoFabbr_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RiassoFabbr_CalcColumn), Me.dtIMP_035.RiassoFabbr_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RiassoFabbr_CalcColumn), value, Me.dtIMP_035.RiassoFabbr_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiassoFabbr() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoFabbrColumn), Me.dtIMP_035.RiassoFabbrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RiassoFabbrColumn), value, Me.dtIMP_035.RiassoFabbrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiassoFabbr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoFabbrColumn), Me.dtIMP_035.RiassoFabbrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiassoBeniM_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RiassoBeniM_CalcColumn), Me.dtIMP_035.RiassoBeniM_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RiassoBeniM_CalcColumn), value, Me.dtIMP_035.RiassoBeniM_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiassoBeniM() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoBeniMColumn), Me.dtIMP_035.RiassoBeniMColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RiassoBeniMColumn), value, Me.dtIMP_035.RiassoBeniMColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiassoBeniM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoBeniMColumn), Me.dtIMP_035.RiassoBeniMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiassoMarch_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RiassoMarch_CalcColumn), Me.dtIMP_035.RiassoMarch_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RiassoMarch_CalcColumn), value, Me.dtIMP_035.RiassoMarch_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Riassomarch() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassomarchColumn), Me.dtIMP_035.RiassomarchColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RiassomarchColumn), value, Me.dtIMP_035.RiassomarchColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Riassomarch(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassomarchColumn), Me.dtIMP_035.RiassomarchColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_RiassoMar_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Q_RiassoMar_CalcColumn), Me.dtIMP_035.Q_RiassoMar_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Q_RiassoMar_CalcColumn), value, Me.dtIMP_035.Q_RiassoMar_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_Riassomarch() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_RiassomarchColumn), Me.dtIMP_035.Q_RiassomarchColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.Q_RiassomarchColumn), value, Me.dtIMP_035.Q_RiassomarchColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_Riassomarch(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_RiassomarchColumn), Me.dtIMP_035.Q_RiassomarchColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_AmmoBeni_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Q_AmmoBeni_CalcColumn), Me.dtIMP_035.Q_AmmoBeni_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Q_AmmoBeni_CalcColumn), value, Me.dtIMP_035.Q_AmmoBeni_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_AmmoBeni() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_AmmoBeniColumn), Me.dtIMP_035.Q_AmmoBeniColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.Q_AmmoBeniColumn), value, Me.dtIMP_035.Q_AmmoBeniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_AmmoBeni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_AmmoBeniColumn), Me.dtIMP_035.Q_AmmoBeniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_AmmoMarc_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Q_AmmoMarc_CalcColumn), Me.dtIMP_035.Q_AmmoMarc_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Q_AmmoMarc_CalcColumn), value, Me.dtIMP_035.Q_AmmoMarc_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_AmmoMarc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_AmmoMarcColumn), Me.dtIMP_035.Q_AmmoMarcColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.Q_AmmoMarcColumn), value, Me.dtIMP_035.Q_AmmoMarcColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_AmmoMarc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_AmmoMarcColumn), Me.dtIMP_035.Q_AmmoMarcColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
