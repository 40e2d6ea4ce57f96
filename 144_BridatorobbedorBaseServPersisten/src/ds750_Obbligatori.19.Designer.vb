Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property N17c22Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c22ManColumn), Me.dt750_027.N17c22ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c22ManColumn), value, Me.dt750_027.N17c22ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c22Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c22ManColumn), Me.dt750_027.N17c22ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c23Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c23ManColumn), Me.dt750_027.N17c23ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c23ManColumn), value, Me.dt750_027.N17c23ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c23Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c23ManColumn), Me.dt750_027.N17c23ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c26Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c26ManColumn), Me.dt750_027.N17c26ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c26ManColumn), value, Me.dt750_027.N17c26ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c26Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c26ManColumn), Me.dt750_027.N17c26ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogONLUSMan() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSManColumn), Me.dt750_027.N17ErogONLUSManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogONLUSManColumn), value, Me.dt750_027.N17ErogONLUSManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogONLUSMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSManColumn), Me.dt750_027.N17ErogONLUSManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogOVMan() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVManColumn), Me.dt750_027.N17ErogOVManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogOVManColumn), value, Me.dt750_027.N17ErogOVManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogOVMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVManColumn), Me.dt750_027.N17ErogOVManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c7Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7ManColumn), Me.dt750_027.N18c7ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c7ManColumn), value, Me.dt750_027.N18c7ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c7Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7ManColumn), Me.dt750_027.N18c7ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N23Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N23ManColumn), Me.dt750_027.N23ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N23ManColumn), value, Me.dt750_027.N23ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N23Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N23ManColumn), Me.dt750_027.N23ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N24Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N24ManColumn), Me.dt750_027.N24ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N24ManColumn), value, Me.dt750_027.N24ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N24Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N24ManColumn), Me.dt750_027.N24ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N25Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N25ManColumn), Me.dt750_027.N25ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N25ManColumn), value, Me.dt750_027.N25ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N25Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N25ManColumn), Me.dt750_027.N25ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbarMan() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.ProvNolImbarManColumn), Me.dt750_027.ProvNolImbarManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.ProvNolImbarManColumn), value, Me.dt750_027.ProvNolImbarManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbarMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.ProvNolImbarManColumn), Me.dt750_027.ProvNolImbarManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N22c1TR() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c1TRColumn), Me.dt750_027.N22c1TRColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N22c1TRColumn), value, Me.dt750_027.N22c1TRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N22c1TR(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c1TRColumn), Me.dt750_027.N22c1TRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N22c2TR() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c2TRColumn), Me.dt750_027.N22c2TRColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N22c2TRColumn), value, Me.dt750_027.N22c2TRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N22c2TR(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c2TRColumn), Me.dt750_027.N22c2TRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbarRF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.ProvNolImbarRFColumn), Me.dt750_027.ProvNolImbarRFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.ProvNolImbarRFColumn), value, Me.dt750_027.ProvNolImbarRFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbarRF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.ProvNolImbarRFColumn), Me.dt750_027.ProvNolImbarRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_N14_IlliImp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_N14_IlliImpColumn), Me.dt750_027.Perd_N14_IlliImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_N14_IlliImpColumn), value, Me.dt750_027.Perd_N14_IlliImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_N14_IlliImp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_N14_IlliImpColumn), Me.dt750_027.Perd_N14_IlliImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdN14IlliImp_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdN14IlliImp_IresColumn), Me.dt750_027.PerdN14IlliImp_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdN14IlliImp_IresColumn), value, Me.dt750_027.PerdN14IlliImp_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdN14IlliImp_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdN14IlliImp_IresColumn), Me.dt750_027.PerdN14IlliImp_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CalcN14DiPeriodo_Acc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcN14DiPeriodo_AccColumn), Me.dt750_027.CalcN14DiPeriodo_AccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcN14DiPeriodo_AccColumn), value, Me.dt750_027.CalcN14DiPeriodo_AccColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcN14Piena_Acc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcN14Piena_AccColumn), Me.dt750_027.CalcN14Piena_AccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcN14Piena_AccColumn), value, Me.dt750_027.CalcN14Piena_AccColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcN14LavAut_Acc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcN14LavAut_AccColumn), Me.dt750_027.CalcN14LavAut_AccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcN14LavAut_AccColumn), value, Me.dt750_027.CalcN14LavAut_AccColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcPerdRHDiCuiIll_Z() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn), Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn), value, Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcPerdRH_Z() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcPerdRH_ZColumn), Me.dt750_027.CalcPerdRH_ZColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcPerdRH_ZColumn), value, Me.dt750_027.CalcPerdRH_ZColumn.ColumnName)
            End Set
        End Property
        
        Public Property ForzaQuadroSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_027.ForzaQuadroSocNoOpColumn), Me.dt750_027.ForzaQuadroSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.ForzaQuadroSocNoOpColumn), value, Me.dt750_027.ForzaQuadroSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_Impegno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_027.S11_ImpegnoColumn), Me.dt750_027.S11_ImpegnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.S11_ImpegnoColumn), value, Me.dt750_027.S11_ImpegnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_SoggNoObblComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_027.S11_SoggNoObblCompColumn), Me.dt750_027.S11_SoggNoObblCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.S11_SoggNoObblCompColumn), value, Me.dt750_027.S11_SoggNoObblCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_Esclusione() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S11_EsclusioneColumn), Me.dt750_027.S11_EsclusioneColumn.ColumnName)
            End Get
            Set
                If Not "|0|2|3|4|5|6|7|8|9|10|11|".Contains("|" & value.ToString & "|") Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_Esclusione della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_027.S11_EsclusioneColumn), value, Me.dt750_027.S11_EsclusioneColumn.ColumnName)
                End If
                
            End Set
        End Property
        
        Public Property S11_CausaDisap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S11_CausaDisapColumn), Me.dt750_027.S11_CausaDisapColumn.ColumnName)
            End Get
            Set
                If Not "0|2|3|4|5|6|7|8|9|99".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_CausaDisap della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_027.S11_CausaDisapColumn), value, Me.dt750_027.S11_CausaDisapColumn.ColumnName)
                End If
                
            End Set
        End Property
        
    End Class
    
End Class
