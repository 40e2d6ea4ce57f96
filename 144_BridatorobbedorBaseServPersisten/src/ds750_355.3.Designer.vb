Option Explicit On
Option Strict On

Partial Public Class ds750_355
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named Row class of _750_355 table.
    '''</summary>
    Partial Public Class _750_355Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property F31_VarAumVal41() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal41Column), Me.dt750_355.F31_VarAumVal41Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumVal41Column), value, Me.dt750_355.F31_VarAumVal41Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F31_VarAumVal41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal41Column), Me.dt750_355.F31_VarAumVal41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F31_VarAumCod51() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F31_VarAumCod51Column), Me.dt750_355.F31_VarAumCod51Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumCod51Column), value, Me.dt750_355.F31_VarAumCod51Column.ColumnName)
            End Set
        End Property
        
        Public Property F31_VarAumVal51() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal51Column), Me.dt750_355.F31_VarAumVal51Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumVal51Column), value, Me.dt750_355.F31_VarAumVal51Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F31_VarAumVal51(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal51Column), Me.dt750_355.F31_VarAumVal51Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F31_VarAumCod70() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F31_VarAumCod70Column), Me.dt750_355.F31_VarAumCod70Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumCod70Column), value, Me.dt750_355.F31_VarAumCod70Column.ColumnName)
            End Set
        End Property
        
        Public Property F31_VarAumVal70() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal70Column), Me.dt750_355.F31_VarAumVal70Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumVal70Column), value, Me.dt750_355.F31_VarAumVal70Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F31_VarAumVal70(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal70Column), Me.dt750_355.F31_VarAumVal70Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F31_VarAumCod71() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F31_VarAumCod71Column), Me.dt750_355.F31_VarAumCod71Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumCod71Column), value, Me.dt750_355.F31_VarAumCod71Column.ColumnName)
            End Set
        End Property
        
        Public Property F31_VarAumVal71() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal71Column), Me.dt750_355.F31_VarAumVal71Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumVal71Column), value, Me.dt750_355.F31_VarAumVal71Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F31_VarAumVal71(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal71Column), Me.dt750_355.F31_VarAumVal71Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod51() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod51Column), Me.dt750_355.F55_VarDimCod51Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod51Column), value, Me.dt750_355.F55_VarDimCod51Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal51() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal51Column), Me.dt750_355.F55_VarDimVal51Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal51Column), value, Me.dt750_355.F55_VarDimVal51Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal51(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal51Column), Me.dt750_355.F55_VarDimVal51Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod91() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod91Column), Me.dt750_355.F55_VarDimCod91Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod91Column), value, Me.dt750_355.F55_VarDimCod91Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal91() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal91Column), Me.dt750_355.F55_VarDimVal91Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal91Column), value, Me.dt750_355.F55_VarDimVal91Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal91(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal91Column), Me.dt750_355.F55_VarDimVal91Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod92() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod92Column), Me.dt750_355.F55_VarDimCod92Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod92Column), value, Me.dt750_355.F55_VarDimCod92Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal92() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal92Column), Me.dt750_355.F55_VarDimVal92Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal92Column), value, Me.dt750_355.F55_VarDimVal92Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal92(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal92Column), Me.dt750_355.F55_VarDimVal92Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod93() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod93Column), Me.dt750_355.F55_VarDimCod93Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod93Column), value, Me.dt750_355.F55_VarDimCod93Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal93() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal93Column), Me.dt750_355.F55_VarDimVal93Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal93Column), value, Me.dt750_355.F55_VarDimVal93Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal93(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal93Column), Me.dt750_355.F55_VarDimVal93Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod94() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod94Column), Me.dt750_355.F55_VarDimCod94Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod94Column), value, Me.dt750_355.F55_VarDimCod94Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal94() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal94Column), Me.dt750_355.F55_VarDimVal94Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal94Column), value, Me.dt750_355.F55_VarDimVal94Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal94(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal94Column), Me.dt750_355.F55_VarDimVal94Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dt750_355.Sys_IdentityColumn), Me.dt750_355.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.Sys_IdentityColumn), value, Me.dt750_355.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_ProcessId() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dt750_355.Sys_ProcessIdColumn), Me.dt750_355.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.Sys_ProcessIdColumn), value, Me.dt750_355.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_UserNumber() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dt750_355.Sys_UserNumberColumn), Me.dt750_355.Sys_UserNumberColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.Sys_UserNumberColumn), value, Me.dt750_355.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
