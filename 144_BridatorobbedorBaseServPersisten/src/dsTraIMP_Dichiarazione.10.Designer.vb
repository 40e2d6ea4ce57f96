Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _IMP_035Row
        Inherits DataRowBase
        
        Private dtIMP_035 As _IMP_035DataTable
        
        Public Property Rias02_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Rias02_CalcColumn), Me.dtIMP_035.Rias02_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Rias02_CalcColumn), value, Me.dtIMP_035.Rias02_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_Rias02() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Rias02Column), Me.dtIMP_035.Q_Rias02Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_Rias02Column), value, Me.dtIMP_035.Q_Rias02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_Rias02(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Rias02Column), Me.dtIMP_035.Q_Rias02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_Minu02Tot() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu02TotColumn), Me.dtIMP_035.Q_Minu02TotColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_Minu02TotColumn), value, Me.dtIMP_035.Q_Minu02TotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_Minu02Tot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu02TotColumn), Me.dtIMP_035.Q_Minu02TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_183() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_183Column), Me.dtIMP_035.Q_183Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_183Column), value, Me.dtIMP_035.Q_183Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_183(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_183Column), Me.dtIMP_035.Q_183Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_187() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_187Column), Me.dtIMP_035.Q_187Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_187Column), value, Me.dtIMP_035.Q_187Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_187(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_187Column), Me.dtIMP_035.Q_187Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_188() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_188Column), Me.dtIMP_035.Q_188Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_188Column), value, Me.dtIMP_035.Q_188Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_188(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_188Column), Me.dtIMP_035.Q_188Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_189() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_189Column), Me.dtIMP_035.Q_189Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_189Column), value, Me.dtIMP_035.Q_189Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_189(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_189Column), Me.dtIMP_035.Q_189Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_190() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_190Column), Me.dtIMP_035.Q_190Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_190Column), value, Me.dtIMP_035.Q_190Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_190(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_190Column), Me.dtIMP_035.Q_190Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_191() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_191Column), Me.dtIMP_035.Q_191Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_191Column), value, Me.dtIMP_035.Q_191Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_191(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_191Column), Me.dtIMP_035.Q_191Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_192() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_192Column), Me.dtIMP_035.Q_192Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_192Column), value, Me.dtIMP_035.Q_192Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_192(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_192Column), Me.dtIMP_035.Q_192Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_193() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_193Column), Me.dtIMP_035.Q_193Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_193Column), value, Me.dtIMP_035.Q_193Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_193(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_193Column), Me.dtIMP_035.Q_193Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_194() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_194Column), Me.dtIMP_035.Q_194Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_194Column), value, Me.dtIMP_035.Q_194Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_194(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_194Column), Me.dtIMP_035.Q_194Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_195() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_195Column), Me.dtIMP_035.Q_195Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_195Column), value, Me.dtIMP_035.Q_195Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_195(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_195Column), Me.dtIMP_035.Q_195Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_242_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Q_242_CalcColumn), Me.dtIMP_035.Q_242_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_242_CalcColumn), value, Me.dtIMP_035.Q_242_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_242() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_242Column), Me.dtIMP_035.Q_242Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_242Column), value, Me.dtIMP_035.Q_242Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_242(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_242Column), Me.dtIMP_035.Q_242Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpFutura() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.ImpFuturaColumn), Me.dtIMP_035.ImpFuturaColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.ImpFuturaColumn), value, Me.dtIMP_035.ImpFuturaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpFutura(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.ImpFuturaColumn), Me.dtIMP_035.ImpFuturaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_245Min() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_245MinColumn), Me.dtIMP_035.Q_245MinColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_245MinColumn), value, Me.dtIMP_035.Q_245MinColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_245Min(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_245MinColumn), Me.dtIMP_035.Q_245MinColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIndEs() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.ImpIndEsColumn), Me.dtIMP_035.ImpIndEsColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.ImpIndEsColumn), value, Me.dtIMP_035.ImpIndEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIndEs(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.ImpIndEsColumn), Me.dtIMP_035.ImpIndEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_171_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Q_171_CalcColumn), Me.dtIMP_035.Q_171_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_171_CalcColumn), value, Me.dtIMP_035.Q_171_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ammort_A_10_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Ammort_A_10_CalcColumn), Me.dtIMP_035.Ammort_A_10_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Ammort_A_10_CalcColumn), value, Me.dtIMP_035.Ammort_A_10_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ammort_A_10() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Ammort_A_10Column), Me.dtIMP_035.Ammort_A_10Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Ammort_A_10Column), value, Me.dtIMP_035.Ammort_A_10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Ammort_A_10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Ammort_A_10Column), Me.dtIMP_035.Ammort_A_10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Ammort_B_10_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Ammort_B_10_CalcColumn), Me.dtIMP_035.Ammort_B_10_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Ammort_B_10_CalcColumn), value, Me.dtIMP_035.Ammort_B_10_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ammort_B_10() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Ammort_B_10Column), Me.dtIMP_035.Ammort_B_10Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Ammort_B_10Column), value, Me.dtIMP_035.Ammort_B_10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Ammort_B_10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Ammort_B_10Column), Me.dtIMP_035.Ammort_B_10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpFutura_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.ImpFutura_CalcColumn), Me.dtIMP_035.ImpFutura_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.ImpFutura_CalcColumn), value, Me.dtIMP_035.ImpFutura_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpIndEs_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.ImpIndEs_CalcColumn), Me.dtIMP_035.ImpIndEs_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.ImpIndEs_CalcColumn), value, Me.dtIMP_035.ImpIndEs_CalcColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
