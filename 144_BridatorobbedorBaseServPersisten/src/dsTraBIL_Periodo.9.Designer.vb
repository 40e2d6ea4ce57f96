Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_004Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_004 As _BIL_004DataTable
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtBIL_004.Sys_IdentityColumn), Me.dtBIL_004.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Integer)(Me(Me.dtBIL_004.Sys_IdentityColumn), value, Me.dtBIL_004.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property _BIL_001RowParent() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_004")),_BIL_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_004"))
            End Set
        End Property
    End Class
    
End Class
