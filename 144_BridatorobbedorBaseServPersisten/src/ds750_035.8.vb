Partial Public Class ds750_035
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property Sys_NumArc As String
            Get
                ' Me(column) is the DataRow indexer; on a deleted row it throws
                ' DeletedRowInaccessibleException before the shared helper is reached.
                Return GetFieldString(Me(dt750_035.Sys_NumArcColumn), dt750_035.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_035.Sys_NumArcColumn), value, dt750_035.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity As Int32
            Get
                Return GetFieldInt(Me(dt750_035.Sys_IdentityColumn), dt750_035.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Int32)
                SetField(Me(dt750_035.Sys_IdentityColumn), value, dt750_035.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic As Int32
            Get
                Return GetFieldInt(Me(dt750_035.Sys_NumDicColumn), dt750_035.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Int32)
                SetField(Me(dt750_035.Sys_NumDicColumn), value, dt750_035.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
