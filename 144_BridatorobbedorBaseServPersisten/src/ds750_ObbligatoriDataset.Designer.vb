Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N10ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N10ReddPerdColumn), Me.dt750_027.N10ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotReddPer() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotReddPerColumn), Me.dt750_027.TotReddPerColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.TotReddPerColumn), value, Me.dt750_027.TotReddPerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotReddPer(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotReddPerColumn), Me.dt750_027.TotReddPerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotRitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotRitAccColumn), Me.dt750_027.TotRitAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.TotRitAccColumn), value, Me.dt750_027.TotRitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotRitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotRitAccColumn), Me.dt750_027.TotRitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotImpPag() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotImpPagColumn), Me.dt750_027.TotImpPagColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.TotImpPagColumn), value, Me.dt750_027.TotImpPagColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotImpPag(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotImpPagColumn), Me.dt750_027.TotImpPagColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotAltri() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotAltriColumn), Me.dt750_027.TotAltriColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.TotAltriColumn), value, Me.dt750_027.TotAltriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotAltri(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotAltriColumn), Me.dt750_027.TotAltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N11ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N11ReddPerdColumn), Me.dt750_027.N11ReddPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N11ReddPerdColumn), value, Me.dt750_027.N11ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N11ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N11ReddPerdColumn), Me.dt750_027.N11ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N11RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N11RitAccColumn), Me.dt750_027.N11RitAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N11RitAccColumn), value, Me.dt750_027.N11RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N11RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N11RitAccColumn), Me.dt750_027.N11RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SezM As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_027.SezMColumn), Me.dt750_027.SezMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.SezMColumn), value, Me.dt750_027.SezMColumn.ColumnName)
            End Set
        End Property
        
        Public Property TassSepAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TassSepAccColumn), Me.dt750_027.TassSepAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.TassSepAccColumn), value, Me.dt750_027.TassSepAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TassSepAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TassSepAccColumn), Me.dt750_027.TassSepAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N12() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N12Column), Me.dt750_027.N12Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N12Column), value, Me.dt750_027.N12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N12Column), Me.dt750_027.N12Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N13daRF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N13daRFColumn), Me.dt750_027.N13daRFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N13daRFColumn), value, Me.dt750_027.N13daRFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N13daRF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N13daRFColumn), Me.dt750_027.N13daRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N13daRG() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N13daRGColumn), Me.dt750_027.N13daRGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N13daRGColumn), value, Me.dt750_027.N13daRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N13daRG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N13daRGColumn), Me.dt750_027.N13daRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N13daRH() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N13daRHColumn), Me.dt750_027.N13daRHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N13daRHColumn), value, Me.dt750_027.N13daRHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N13daRH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N13daRHColumn), Me.dt750_027.N13daRHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N13() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N13Column), Me.dt750_027.N13Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N13Column), value, Me.dt750_027.N13Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N13(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N13Column), Me.dt750_027.N13Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRGPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRGPerdColumn), Me.dt750_027.N14DaRGPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14DaRGPerdColumn), value, Me.dt750_027.N14DaRGPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRGPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRGPerdColumn), Me.dt750_027.N14DaRGPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRFPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdColumn), Me.dt750_027.N14DaRFPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14DaRFPerdColumn), value, Me.dt750_027.N14DaRFPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRFPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdColumn), Me.dt750_027.N14DaRFPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRFPerdIll() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIllColumn), Me.dt750_027.N14DaRFPerdIllColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14DaRFPerdIllColumn), value, Me.dt750_027.N14DaRFPerdIllColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRFPerdIll(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIllColumn), Me.dt750_027.N14DaRFPerdIllColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRD15Perd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRD15PerdColumn), Me.dt750_027.N14DaRD15PerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14DaRD15PerdColumn), value, Me.dt750_027.N14DaRD15PerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRD15Perd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRD15PerdColumn), Me.dt750_027.N14DaRD15PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRF64Perd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRF64PerdColumn), Me.dt750_027.N14DaRF64PerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14DaRF64PerdColumn), value, Me.dt750_027.N14DaRF64PerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRF64Perd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRF64PerdColumn), Me.dt750_027.N14DaRF64PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRG32Perd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRG32PerdColumn), Me.dt750_027.N14DaRG32PerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14DaRG32PerdColumn), value, Me.dt750_027.N14DaRG32PerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRG32Perd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRG32PerdColumn), Me.dt750_027.N14DaRG32PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRH10Perd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRH10PerdColumn), Me.dt750_027.N14DaRH10PerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14DaRH10PerdColumn), value, Me.dt750_027.N14DaRH10PerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRH10Perd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DaRH10PerdColumn), Me.dt750_027.N14DaRH10PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DiPeriodo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DiPeriodoColumn), Me.dt750_027.N14DiPeriodoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14DiPeriodoColumn), value, Me.dt750_027.N14DiPeriodoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DiPeriodo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14DiPeriodoColumn), Me.dt750_027.N14DiPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14Piena() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14PienaColumn), Me.dt750_027.N14PienaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14PienaColumn), value, Me.dt750_027.N14PienaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14Piena(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14PienaColumn), Me.dt750_027.N14PienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14LavAut() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14LavAutColumn), Me.dt750_027.N14LavAutColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N14LavAutColumn), value, Me.dt750_027.N14LavAutColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
