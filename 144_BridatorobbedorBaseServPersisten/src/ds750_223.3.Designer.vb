Option Strict Off
Option Explicit On

Partial Public Class ds750_223
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_223Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N4_Perc.
        '''</summary>
        Public ReadOnly Property N4_Perc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N4_PercColumn), Me.dt750_223.N4_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N4_E_Massimo.
        '''</summary>
        Public Property N4_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N4_E_MassimoColumn), Me.dt750_223.N4_E_MassimoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N4_E_MassimoColumn), value, Me.dt750_223.N4_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N4_E_Massimo.
        '''</summary>
        Public ReadOnly Property N4_E_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N4_E_MassimoColumn), Me.dt750_223.N4_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Da.
        '''</summary>
        Public Property N5_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_DaColumn), Me.dt750_223.N5_E_DaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_E_DaColumn), value, Me.dt750_223.N5_E_DaColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Da.
        '''</summary>
        Public ReadOnly Property N5_E_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_DaColumn), Me.dt750_223.N5_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_A.
        '''</summary>
        Public Property N5_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_AColumn), Me.dt750_223.N5_E_AColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_E_AColumn), value, Me.dt750_223.N5_E_AColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_A.
        '''</summary>
        Public ReadOnly Property N5_E_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_AColumn), Me.dt750_223.N5_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Importo.
        '''</summary>
        Public Property N5_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_ImportoColumn), Me.dt750_223.N5_E_ImportoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_E_ImportoColumn), value, Me.dt750_223.N5_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Importo.
        '''</summary>
        Public ReadOnly Property N5_E_Importo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_ImportoColumn), Me.dt750_223.N5_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_Perc.
        '''</summary>
        Public Property N5_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_PercColumn), Me.dt750_223.N5_PercColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_PercColumn), value, Me.dt750_223.N5_PercColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_Perc.
        '''</summary>
        Public ReadOnly Property N5_Perc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_PercColumn), Me.dt750_223.N5_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Massimo.
        '''</summary>
        Public Property N5_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_MassimoColumn), Me.dt750_223.N5_E_MassimoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_E_MassimoColumn), value, Me.dt750_223.N5_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Massimo.
        '''</summary>
        Public ReadOnly Property N5_E_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_MassimoColumn), Me.dt750_223.N5_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Da.
        '''</summary>
        Public Property N6_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_DaColumn), Me.dt750_223.N6_E_DaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_E_DaColumn), value, Me.dt750_223.N6_E_DaColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Da.
        '''</summary>
        Public ReadOnly Property N6_E_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_DaColumn), Me.dt750_223.N6_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_A.
        '''</summary>
        Public Property N6_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_AColumn), Me.dt750_223.N6_E_AColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_E_AColumn), value, Me.dt750_223.N6_E_AColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_A.
        '''</summary>
        Public ReadOnly Property N6_E_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_AColumn), Me.dt750_223.N6_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Importo.
        '''</summary>
        Public Property N6_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_ImportoColumn), Me.dt750_223.N6_E_ImportoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_E_ImportoColumn), value, Me.dt750_223.N6_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Importo.
        '''</summary>
        Public ReadOnly Property N6_E_Importo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_ImportoColumn), Me.dt750_223.N6_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_Perc.
        '''</summary>
        Public Property N6_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_PercColumn), Me.dt750_223.N6_PercColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_PercColumn), value, Me.dt750_223.N6_PercColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_Perc.
        '''</summary>
        Public ReadOnly Property N6_Perc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_PercColumn), Me.dt750_223.N6_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Massimo.
        '''</summary>
        Public Property N6_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_MassimoColumn), Me.dt750_223.N6_E_MassimoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_E_MassimoColumn), value, Me.dt750_223.N6_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Massimo.
        '''</summary>
        Public ReadOnly Property N6_E_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_MassimoColumn), Me.dt750_223.N6_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RA.
        '''</summary>
        Public Property Mov_RA() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RAColumn), Me.dt750_223.Mov_RAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RAColumn), value, Me.dt750_223.Mov_RAColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RA.
        '''</summary>
        Public ReadOnly Property Mov_RA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RAColumn), Me.dt750_223.Mov_RAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RB.
        '''</summary>
        Public Property Mov_RB() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RBColumn), Me.dt750_223.Mov_RBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RBColumn), value, Me.dt750_223.Mov_RBColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RB.
        '''</summary>
        Public ReadOnly Property Mov_RB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RBColumn), Me.dt750_223.Mov_RBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RH.
        '''</summary>
        Public Property Mov_RH() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RHColumn), Me.dt750_223.Mov_RHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RHColumn), value, Me.dt750_223.Mov_RHColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RH.
        '''</summary>
        Public ReadOnly Property Mov_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RHColumn), Me.dt750_223.Mov_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RL.
        '''</summary>
        Public Property Mov_RL() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RLColumn), Me.dt750_223.Mov_RLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RLColumn), value, Me.dt750_223.Mov_RLColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RL.
        '''</summary>
        Public ReadOnly Property Mov_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RLColumn), Me.dt750_223.Mov_RLColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RM.
        '''</summary>
        Public Property Mov_RM() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RMColumn), Me.dt750_223.Mov_RMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RMColumn), value, Me.dt750_223.Mov_RMColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RM.
        '''</summary>
        Public ReadOnly Property Mov_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RMColumn), Me.dt750_223.Mov_RMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RO_I.
        '''</summary>
        Public Property Mov_RO_I() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RO_IColumn), Me.dt750_223.Mov_RO_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RO_IColumn), value, Me.dt750_223.Mov_RO_IColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RO_I.
        '''</summary>
        Public ReadOnly Property Mov_RO_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RO_IColumn), Me.dt750_223.Mov_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RO_II.
        '''</summary>
        Public Property Mov_RO_II() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RO_IIColumn), Me.dt750_223.Mov_RO_IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RO_IIColumn), value, Me.dt750_223.Mov_RO_IIColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RO_II.
        '''</summary>
        Public ReadOnly Property Mov_RO_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RO_IIColumn), Me.dt750_223.Mov_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RW.
        '''</summary>
        Public Property Mov_RW() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RWColumn), Me.dt750_223.Mov_RWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RWColumn), value, Me.dt750_223.Mov_RWColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RW.
        '''</summary>
        Public ReadOnly Property Mov_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RWColumn), Me.dt750_223.Mov_RWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RP.
        '''</summary>
        Public Property Mov_RP() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RPColumn), Me.dt750_223.Mov_RPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RPColumn), value, Me.dt750_223.Mov_RPColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RP.
        '''</summary>
        Public ReadOnly Property Mov_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RPColumn), Me.dt750_223.Mov_RPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna MovFra_RA.
        '''</summary>
        Public Property MovFra_RA() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.MovFra_RAColumn), Me.dt750_223.MovFra_RAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.MovFra_RAColumn), value, Me.dt750_223.MovFra_RAColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna MovFra_RA.
        '''</summary>
        Public ReadOnly Property MovFra_RA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.MovFra_RAColumn), Me.dt750_223.MovFra_RAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna MovFra_RB.
        '''</summary>
        Public Property MovFra_RB() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.MovFra_RBColumn), Me.dt750_223.MovFra_RBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.MovFra_RBColumn), value, Me.dt750_223.MovFra_RBColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna MovFra_RB.
        '''</summary>
        Public ReadOnly Property MovFra_RB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.MovFra_RBColumn), Me.dt750_223.MovFra_RBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
