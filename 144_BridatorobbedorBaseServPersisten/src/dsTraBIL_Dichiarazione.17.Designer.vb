Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Blocca146() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca146Column), Me.dtBIL_005.Blocca146Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca146Column), value, Me.dtBIL_005.Blocca146Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca138() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca138Column), Me.dtBIL_005.Blocca138Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca138Column), value, Me.dtBIL_005.Blocca138Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca142() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca142Column), Me.dtBIL_005.Blocca142Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca142Column), value, Me.dtBIL_005.Blocca142Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca140() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca140Column), Me.dtBIL_005.Blocca140Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca140Column), value, Me.dtBIL_005.Blocca140Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca141() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca141Column), Me.dtBIL_005.Blocca141Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca141Column), value, Me.dtBIL_005.Blocca141Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca147() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca147Column), Me.dtBIL_005.Blocca147Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca147Column), value, Me.dtBIL_005.Blocca147Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca139() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca139Column), Me.dtBIL_005.Blocca139Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca139Column), value, Me.dtBIL_005.Blocca139Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca144() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca144Column), Me.dtBIL_005.Blocca144Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca144Column), value, Me.dtBIL_005.Blocca144Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca137() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca137Column), Me.dtBIL_005.Blocca137Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca137Column), value, Me.dtBIL_005.Blocca137Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca135() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca135Column), Me.dtBIL_005.Blocca135Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca135Column), value, Me.dtBIL_005.Blocca135Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca126() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca126Column), Me.dtBIL_005.Blocca126Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca126Column), value, Me.dtBIL_005.Blocca126Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca127() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca127Column), Me.dtBIL_005.Blocca127Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca127Column), value, Me.dtBIL_005.Blocca127Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca130() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca130Column), Me.dtBIL_005.Blocca130Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca130Column), value, Me.dtBIL_005.Blocca130Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca131() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca131Column), Me.dtBIL_005.Blocca131Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca131Column), value, Me.dtBIL_005.Blocca131Column.ColumnName)
            End Set
        End Property
        
        Public Property BloccaN86() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.BloccaN86Column), Me.dtBIL_005.BloccaN86Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.BloccaN86Column), value, Me.dtBIL_005.BloccaN86Column.ColumnName)
            End Set
        End Property
        
        Public Property _BIL_001RowParent() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_005")),_BIL_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_005"))
            End Set
        End Property
    End Class
    
End Class
