Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_450
    Inherits DataSetBase
    
    Partial Public Class _750_450Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' bolNegative is passed straight to GetFieldDec. This amount is only readable through
        ''' this overload, with no setter.
        ''' </summary>
        Public ReadOnly Property [W8_IAccDaVersRid](bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersRidColumn), Me.dt750_450.W8_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property [W8_IIAccDaVersRid]() As Decimal
            Get
                ' This is the same read as the indexed overload with bolNegative False, so
                ' W8_IIAccDaVersRid and W8_IIAccDaVersRid(False) return the same value.
                Return MyBase.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), Me.dt750_450.W8_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), value, Me.dt750_450.W8_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property [W8_IIAccDaVersRid](bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), Me.dt750_450.W8_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property [Sys_NumArc]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_450.Sys_NumArcColumn), Me.dt750_450.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_450.Sys_NumArcColumn), value, Me.dt750_450.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property [Sys_Identity]() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_450.Sys_IdentityColumn), Me.dt750_450.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_450.Sys_IdentityColumn), value, Me.dt750_450.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property [Sys_NumDic]() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_450.Sys_NumDicColumn), Me.dt750_450.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_450.Sys_NumDicColumn), value, Me.dt750_450.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
