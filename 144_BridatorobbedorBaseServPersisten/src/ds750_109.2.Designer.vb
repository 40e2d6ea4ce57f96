Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_109.Sys_NumDicColumn), Me.dt750_109.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me(Me.dt750_109.Sys_NumDicColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
