Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        Public ReadOnly Property R4_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpEstCorrColumn), Me.dt750_027.R4_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_ImpEstPrec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpEstPrecColumn), Me.dt750_027.R4_ImpEstPrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_ImpEstPrecColumn), value, Me.dt750_027.R4_ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpEstPrecColumn), Me.dt750_027.R4_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_UtiDistr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_UtiDistrColumn), Me.dt750_027.R4_UtiDistrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_UtiDistrColumn), value, Me.dt750_027.R4_UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_UtiDistrColumn), Me.dt750_027.R4_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_Imposta() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpostaColumn), Me.dt750_027.R4_ImpostaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_ImpostaColumn), value, Me.dt750_027.R4_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpostaColumn), Me.dt750_027.R4_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_QuaRif() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.R4_QuaRifColumn), Me.dt750_027.R4_QuaRifColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R4_QuaRif della tabella 750_027", value.ToString))
                    Exit Property
                End If
                MyBase.SetField(Me(Me.dt750_027.R4_QuaRifColumn), value, Me.dt750_027.R4_QuaRifColumn.ColumnName)
            End Set
        End Property
        
        Public Property ReddMinRidRF() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRFColumn), Me.dt750_027.ReddMinRidRFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.ReddMinRidRFColumn), value, Me.dt750_027.ReddMinRidRFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddMinRidRF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRFColumn), Me.dt750_027.ReddMinRidRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddMinRidRG() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRGColumn), Me.dt750_027.ReddMinRidRGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.ReddMinRidRGColumn), value, Me.dt750_027.ReddMinRidRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddMinRidRG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRGColumn), Me.dt750_027.ReddMinRidRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddMinRidRH() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRHColumn), Me.dt750_027.ReddMinRidRHColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.ReddMinRidRHColumn), value, Me.dt750_027.ReddMinRidRHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddMinRidRH(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRHColumn), Me.dt750_027.ReddMinRidRHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddMinRidTOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidTOTColumn), Me.dt750_027.ReddMinRidTOTColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.ReddMinRidTOTColumn), value, Me.dt750_027.ReddMinRidTOTColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddMinRidTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidTOTColumn), Me.dt750_027.ReddMinRidTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRGPerd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRGPerd_IresColumn), Me.dt750_027.N14DaRGPerd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRGPerd_IresColumn), value, Me.dt750_027.N14DaRGPerd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRGPerd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRGPerd_IresColumn), Me.dt750_027.N14DaRGPerd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRFPerd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerd_IresColumn), Me.dt750_027.N14DaRFPerd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRFPerd_IresColumn), value, Me.dt750_027.N14DaRFPerd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRFPerd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerd_IresColumn), Me.dt750_027.N14DaRFPerd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRFPerdIll_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIll_IresColumn), Me.dt750_027.N14DaRFPerdIll_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRFPerdIll_IresColumn), value, Me.dt750_027.N14DaRFPerdIll_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRFPerdIll_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIll_IresColumn), Me.dt750_027.N14DaRFPerdIll_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRD15Perd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRD15Perd_IresColumn), Me.dt750_027.N14DaRD15Perd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRD15Perd_IresColumn), value, Me.dt750_027.N14DaRD15Perd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRD15Perd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRD15Perd_IresColumn), Me.dt750_027.N14DaRD15Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRF64Perd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRF64Perd_IresColumn), Me.dt750_027.N14DaRF64Perd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRF64Perd_IresColumn), value, Me.dt750_027.N14DaRF64Perd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRF64Perd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRF64Perd_IresColumn), Me.dt750_027.N14DaRF64Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRG32Perd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRG32Perd_IresColumn), Me.dt750_027.N14DaRG32Perd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRG32Perd_IresColumn), value, Me.dt750_027.N14DaRG32Perd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRG32Perd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRG32Perd_IresColumn), Me.dt750_027.N14DaRG32Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRH10Perd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRH10Perd_IresColumn), Me.dt750_027.N14DaRH10Perd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRH10Perd_IresColumn), value, Me.dt750_027.N14DaRH10Perd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRH10Perd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRH10Perd_IresColumn), Me.dt750_027.N14DaRH10Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DiPeriodo_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DiPeriodo_IresColumn), Me.dt750_027.N14DiPeriodo_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DiPeriodo_IresColumn), value, Me.dt750_027.N14DiPeriodo_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DiPeriodo_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DiPeriodo_IresColumn), Me.dt750_027.N14DiPeriodo_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14Piena_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14Piena_IresColumn), Me.dt750_027.N14Piena_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14Piena_IresColumn), value, Me.dt750_027.N14Piena_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14Piena_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14Piena_IresColumn), Me.dt750_027.N14Piena_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14LavAut_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14LavAut_IresColumn), Me.dt750_027.N14LavAut_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14LavAut_IresColumn), value, Me.dt750_027.N14LavAut_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14LavAut_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14LavAut_IresColumn), Me.dt750_027.N14LavAut_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45ReddImpr_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45ReddImpr_IresColumn), Me.dt750_027.S45ReddImpr_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45ReddImpr_IresColumn), value, Me.dt750_027.S45ReddImpr_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45ReddImpr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45ReddImpr_IresColumn), Me.dt750_027.S45ReddImpr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45RendUt_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RendUt_IresColumn), Me.dt750_027.S45RendUt_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45RendUt_IresColumn), value, Me.dt750_027.S45RendUt_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45RendUt_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RendUt_IresColumn), Me.dt750_027.S45RendUt_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45EccCreIrap_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45EccCreIrap_IresColumn), Me.dt750_027.S45EccCreIrap_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45EccCreIrap_IresColumn), value, Me.dt750_027.S45EccCreIrap_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45EccCreIrap_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45EccCreIrap_IresColumn), Me.dt750_027.S45EccCreIrap_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
