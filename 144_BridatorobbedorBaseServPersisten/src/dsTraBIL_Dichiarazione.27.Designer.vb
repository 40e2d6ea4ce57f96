Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property ImpDiffAnt_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAnt_PColumn), Me.dtBIL_008.ImpDiffAnt_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpDiffAnt_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAnt_CColumn), Me.dtBIL_008.ImpDiffAnt_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.ImpDiffAnt_CColumn), value, Me.dtBIL_008.ImpDiffAnt_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDiffAnt_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAnt_CColumn), Me.dtBIL_008.ImpDiffAnt_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAntIRES_PColumn), Me.dtBIL_008.DiffAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.DiffAntIRES_PColumn), value, Me.dtBIL_008.DiffAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAntIRES_PColumn), Me.dtBIL_008.DiffAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAntIRES_CColumn), Me.dtBIL_008.DiffAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.DiffAntIRES_CColumn), value, Me.dtBIL_008.DiffAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffAntIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAntIRES_CColumn), Me.dtBIL_008.DiffAntIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccDiffIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccDiffIRES_PColumn), Me.dtBIL_008.AccDiffIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.AccDiffIRES_PColumn), value, Me.dtBIL_008.AccDiffIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccDiffIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccDiffIRES_PColumn), Me.dtBIL_008.AccDiffIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccDiffIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccDiffIRES_CColumn), Me.dtBIL_008.AccDiffIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.AccDiffIRES_CColumn), value, Me.dtBIL_008.AccDiffIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccDiffIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccDiffIRES_CColumn), Me.dtBIL_008.AccDiffIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivDiffIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivDiffIRES_PColumn), Me.dtBIL_008.RivDiffIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.RivDiffIRES_PColumn), value, Me.dtBIL_008.RivDiffIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivDiffIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivDiffIRES_PColumn), Me.dtBIL_008.RivDiffIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivDiffIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivDiffIRES_CColumn), Me.dtBIL_008.RivDiffIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.RivDiffIRES_CColumn), value, Me.dtBIL_008.RivDiffIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivDiffIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivDiffIRES_CColumn), Me.dtBIL_008.RivDiffIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccDiffIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccDiffIRES_PColumn), Me.dtBIL_008.EccDiffIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccDiffIRES_PColumn), value, Me.dtBIL_008.EccDiffIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccDiffIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccDiffIRES_PColumn), Me.dtBIL_008.EccDiffIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccDiffIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccDiffIRES_CColumn), Me.dtBIL_008.EccDiffIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccDiffIRES_CColumn), value, Me.dtBIL_008.EccDiffIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccDiffIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccDiffIRES_CColumn), Me.dtBIL_008.EccDiffIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRivDiffIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivDiffIRES_PColumn), Me.dtBIL_008.EccRivDiffIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccRivDiffIRES_PColumn), value, Me.dtBIL_008.EccRivDiffIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccRivDiffIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivDiffIRES_PColumn), Me.dtBIL_008.EccRivDiffIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRivDiffIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivDiffIRES_CColumn), Me.dtBIL_008.EccRivDiffIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccRivDiffIRES_CColumn), value, Me.dtBIL_008.EccRivDiffIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccRivDiffIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivDiffIRES_CColumn), Me.dtBIL_008.EccRivDiffIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffIRESPrec_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffIRESPrec_PColumn), Me.dtBIL_008.DiffIRESPrec_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.DiffIRESPrec_PColumn), value, Me.dtBIL_008.DiffIRESPrec_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffIRESPrec_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffIRESPrec_PColumn), Me.dtBIL_008.DiffIRESPrec_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffIRESPrec_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffIRESPrec_CColumn), Me.dtBIL_008.DiffIRESPrec_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.DiffIRESPrec_CColumn), value, Me.dtBIL_008.DiffIRESPrec_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffIRESPrec_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffIRESPrec_CColumn), Me.dtBIL_008.DiffIRESPrec_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccAntIRES_PColumn), Me.dtBIL_008.AccAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.AccAntIRES_PColumn), value, Me.dtBIL_008.AccAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccAntIRES_PColumn), Me.dtBIL_008.AccAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccAntIRES_CColumn), Me.dtBIL_008.AccAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.AccAntIRES_CColumn), value, Me.dtBIL_008.AccAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccAntIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccAntIRES_CColumn), Me.dtBIL_008.AccAntIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivAntIRES_PColumn), Me.dtBIL_008.RivAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.RivAntIRES_PColumn), value, Me.dtBIL_008.RivAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivAntIRES_PColumn), Me.dtBIL_008.RivAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivAntIRES_CColumn), Me.dtBIL_008.RivAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.RivAntIRES_CColumn), value, Me.dtBIL_008.RivAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivAntIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivAntIRES_CColumn), Me.dtBIL_008.RivAntIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccAntIRES_PColumn), Me.dtBIL_008.EccAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccAntIRES_PColumn), value, Me.dtBIL_008.EccAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccAntIRES_PColumn), Me.dtBIL_008.EccAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccAntIRES_CColumn), Me.dtBIL_008.EccAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccAntIRES_CColumn), value, Me.dtBIL_008.EccAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccAntIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccAntIRES_CColumn), Me.dtBIL_008.EccAntIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRivAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivAntIRES_PColumn), Me.dtBIL_008.EccRivAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccRivAntIRES_PColumn), value, Me.dtBIL_008.EccRivAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccRivAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivAntIRES_PColumn), Me.dtBIL_008.EccRivAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRivAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivAntIRES_CColumn), Me.dtBIL_008.EccRivAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccRivAntIRES_CColumn), value, Me.dtBIL_008.EccRivAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
