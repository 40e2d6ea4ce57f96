Option Strict Off
Option Explicit On

Partial Public Class ds750_223
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_223Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property ImpIVAFEIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVAFEIAccColumn), Me.dt750_223.ImpIVAFEIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIVAFEIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVAFEIIAccColumn), Me.dt750_223.ImpIVAFEIIAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.ImpIVAFEIIAccColumn), value, Me.dt750_223.ImpIVAFEIIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIVAFEIIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVAFEIIAccColumn), Me.dt750_223.ImpIVAFEIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIVIEIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVIEIAccColumn), Me.dt750_223.ImpIVIEIAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.ImpIVIEIAccColumn), value, Me.dt750_223.ImpIVIEIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIVIEIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVIEIAccColumn), Me.dt750_223.ImpIVIEIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIVIEIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVIEIIAccColumn), Me.dt750_223.ImpIVIEIIAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.ImpIVIEIIAccColumn), value, Me.dt750_223.ImpIVIEIIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIVIEIIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVIEIIAccColumn), Me.dt750_223.ImpIVIEIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_DaColumn), Me.dt750_223.N1_E_DaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_E_DaColumn), value, Me.dt750_223.N1_E_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_E_Da(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_DaColumn), Me.dt750_223.N1_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_AColumn), Me.dt750_223.N1_E_AColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_E_AColumn), value, Me.dt750_223.N1_E_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_E_A(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_AColumn), Me.dt750_223.N1_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_ImportoColumn), Me.dt750_223.N1_E_ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_E_ImportoColumn), value, Me.dt750_223.N1_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_E_Importo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_ImportoColumn), Me.dt750_223.N1_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_PercColumn), Me.dt750_223.N1_PercColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_PercColumn), value, Me.dt750_223.N1_PercColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Perc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_PercColumn), Me.dt750_223.N1_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_MassimoColumn), Me.dt750_223.N1_E_MassimoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_E_MassimoColumn), value, Me.dt750_223.N1_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_E_Massimo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_MassimoColumn), Me.dt750_223.N1_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_DaColumn), Me.dt750_223.N2_E_DaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_E_DaColumn), value, Me.dt750_223.N2_E_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_E_Da(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_DaColumn), Me.dt750_223.N2_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_AColumn), Me.dt750_223.N2_E_AColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_E_AColumn), value, Me.dt750_223.N2_E_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_E_A(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_AColumn), Me.dt750_223.N2_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_ImportoColumn), Me.dt750_223.N2_E_ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_E_ImportoColumn), value, Me.dt750_223.N2_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_E_Importo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_ImportoColumn), Me.dt750_223.N2_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_PercColumn), Me.dt750_223.N2_PercColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_PercColumn), value, Me.dt750_223.N2_PercColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_Perc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_PercColumn), Me.dt750_223.N2_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_MassimoColumn), Me.dt750_223.N2_E_MassimoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_E_MassimoColumn), value, Me.dt750_223.N2_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_E_Massimo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_MassimoColumn), Me.dt750_223.N2_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_DaColumn), Me.dt750_223.N3_E_DaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_E_DaColumn), value, Me.dt750_223.N3_E_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_E_Da(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_DaColumn), Me.dt750_223.N3_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_AColumn), Me.dt750_223.N3_E_AColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_E_AColumn), value, Me.dt750_223.N3_E_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_E_A(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_AColumn), Me.dt750_223.N3_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_ImportoColumn), Me.dt750_223.N3_E_ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_E_ImportoColumn), value, Me.dt750_223.N3_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_E_Importo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_ImportoColumn), Me.dt750_223.N3_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_PercColumn), Me.dt750_223.N3_PercColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_PercColumn), value, Me.dt750_223.N3_PercColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_Perc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_PercColumn), Me.dt750_223.N3_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_MassimoColumn), Me.dt750_223.N3_E_MassimoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_E_MassimoColumn), value, Me.dt750_223.N3_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_E_Massimo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_MassimoColumn), Me.dt750_223.N3_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N4_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_DaColumn), Me.dt750_223.N4_E_DaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N4_E_DaColumn), value, Me.dt750_223.N4_E_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N4_E_Da(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_DaColumn), Me.dt750_223.N4_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N4_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_AColumn), Me.dt750_223.N4_E_AColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N4_E_AColumn), value, Me.dt750_223.N4_E_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N4_E_A(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_AColumn), Me.dt750_223.N4_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N4_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_ImportoColumn), Me.dt750_223.N4_E_ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N4_E_ImportoColumn), value, Me.dt750_223.N4_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N4_E_Importo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_ImportoColumn), Me.dt750_223.N4_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N4_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_PercColumn), Me.dt750_223.N4_PercColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N4_PercColumn), value, Me.dt750_223.N4_PercColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
