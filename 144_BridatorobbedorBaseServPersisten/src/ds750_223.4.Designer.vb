Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_223
    Inherits DataSetBase
    
    Partial Public Class _750_223Row
        Inherits DataRowBase
        
        Public Property Comp_RL() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RLColumn), Me.dt750_223.Comp_RLColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RLColumn), value, Me.dt750_223.Comp_RLColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RLColumn), Me.dt750_223.Comp_RLColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RM() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RMColumn), Me.dt750_223.Comp_RMColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RMColumn), value, Me.dt750_223.Comp_RMColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RMColumn), Me.dt750_223.Comp_RMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RN() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RNColumn), Me.dt750_223.Comp_RNColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RNColumn), value, Me.dt750_223.Comp_RNColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RN(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RNColumn), Me.dt750_223.Comp_RNColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RO() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_ROColumn), Me.dt750_223.Comp_ROColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_ROColumn), value, Me.dt750_223.Comp_ROColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RO(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_ROColumn), Me.dt750_223.Comp_ROColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RPColumn), Me.dt750_223.Comp_RPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RPColumn), value, Me.dt750_223.Comp_RPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RPColumn), Me.dt750_223.Comp_RPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RQ() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RQColumn), Me.dt750_223.Comp_RQColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RQColumn), value, Me.dt750_223.Comp_RQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RQColumn), Me.dt750_223.Comp_RQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RS() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RSColumn), Me.dt750_223.Comp_RSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RSColumn), value, Me.dt750_223.Comp_RSColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RSColumn), Me.dt750_223.Comp_RSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RT() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RTColumn), Me.dt750_223.Comp_RTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RTColumn), value, Me.dt750_223.Comp_RTColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RT(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RTColumn), Me.dt750_223.Comp_RTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RU() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RUColumn), Me.dt750_223.Comp_RUColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RUColumn), value, Me.dt750_223.Comp_RUColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RU(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RUColumn), Me.dt750_223.Comp_RUColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RV() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RVColumn), Me.dt750_223.Comp_RVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RVColumn), value, Me.dt750_223.Comp_RVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RV(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RVColumn), Me.dt750_223.Comp_RVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RW() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RWColumn), Me.dt750_223.Comp_RWColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RWColumn), value, Me.dt750_223.Comp_RWColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RWColumn), Me.dt750_223.Comp_RWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RX() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RXColumn), Me.dt750_223.Comp_RXColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RXColumn), value, Me.dt750_223.Comp_RXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RX(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RXColumn), Me.dt750_223.Comp_RXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_TR() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_TRColumn), Me.dt750_223.Comp_TRColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_TRColumn), value, Me.dt750_223.Comp_TRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_TR(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_TRColumn), Me.dt750_223.Comp_TRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_VO() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_VOColumn), Me.dt750_223.Comp_VOColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_VOColumn), value, Me.dt750_223.Comp_VOColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_VO(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_VOColumn), Me.dt750_223.Comp_VOColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_Studi() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_StudiColumn), Me.dt750_223.Comp_StudiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_StudiColumn), value, Me.dt750_223.Comp_StudiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_Studi(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_StudiColumn), Me.dt750_223.Comp_StudiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_DaColumn), Me.dt750_223.N1_DaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_DaColumn), value, Me.dt750_223.N1_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_DaColumn), Me.dt750_223.N1_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_AColumn), Me.dt750_223.N1_AColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_AColumn), value, Me.dt750_223.N1_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_AColumn), Me.dt750_223.N1_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Minimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_MinimoColumn), Me.dt750_223.N1_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_MinimoColumn), value, Me.dt750_223.N1_MinimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_MinimoColumn), Me.dt750_223.N1_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_MassimoColumn), Me.dt750_223.N1_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_MassimoColumn), value, Me.dt750_223.N1_MassimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_MassimoColumn), Me.dt750_223.N1_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Per() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_PerColumn), Me.dt750_223.N1_PerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_PerColumn), value, Me.dt750_223.N1_PerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_PerColumn), Me.dt750_223.N1_PerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_DaColumn), Me.dt750_223.N2_DaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N2_DaColumn), value, Me.dt750_223.N2_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_DaColumn), Me.dt750_223.N2_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_AColumn), Me.dt750_223.N2_AColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N2_AColumn), value, Me.dt750_223.N2_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_AColumn), Me.dt750_223.N2_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_Minimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_MinimoColumn), Me.dt750_223.N2_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N2_MinimoColumn), value, Me.dt750_223.N2_MinimoColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
