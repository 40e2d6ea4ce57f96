Option Strict Off
Option Explicit On

Partial Public Class ds750_097
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property AnnoL5() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoL5Column), Me.dt750_097.AnnoL5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoL5Column), [value], Me.dt750_097.AnnoL5Column.ColumnName)
            End Set
        End Property
        
        Public Property CredCedN2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredCedN2Column), Me.dt750_097.CredCedN2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CredCedN2Column), [value], Me.dt750_097.CredCedN2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CredCedN2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredCedN2Column), Me.dt750_097.CredCedN2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CredCedP3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredCedP3Column), Me.dt750_097.CredCedP3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CredCedP3Column), [value], Me.dt750_097.CredCedP3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CredCedP3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredCedP3Column), Me.dt750_097.CredCedP3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoP3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoP3Column), Me.dt750_097.AnnoP3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoP3Column), [value], Me.dt750_097.AnnoP3Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoS1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoS1Column), Me.dt750_097.AnnoS1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoS1Column), [value], Me.dt750_097.AnnoS1Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoL7() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoL7Column), Me.dt750_097.AnnoL7Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoL7Column), [value], Me.dt750_097.AnnoL7Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoM8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoM8Column), Me.dt750_097.AnnoM8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoM8Column), [value], Me.dt750_097.AnnoM8Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoG8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoG8Column), Me.dt750_097.AnnoG8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoG8Column), [value], Me.dt750_097.AnnoG8Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoN3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoN3Column), Me.dt750_097.AnnoN3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoN3Column), [value], Me.dt750_097.AnnoN3Column.ColumnName)
            End Set
        End Property
        
        Public Property TrimSolRif23() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.TrimSolRif23Column), Me.dt750_097.TrimSolRif23Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TrimSolRif23Column), [value], Me.dt750_097.TrimSolRif23Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRicCre23() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoRicCre23Column), Me.dt750_097.AnnoRicCre23Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoRicCre23Column), [value], Me.dt750_097.AnnoRicCre23Column.ColumnName)
            End Set
        End Property
        
        Public Property CalU3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalU3Column), Me.dt750_097.CalU3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CalU3Column), [value], Me.dt750_097.CalU3Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF2423() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF2423Column), Me.dt750_097.NoTrasfF2423Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF2423Column), [value], Me.dt750_097.NoTrasfF2423Column.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.Sys_NumArcColumn), Me.dt750_097.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.Sys_NumArcColumn), [value], Me.dt750_097.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_097.Sys_IdentityColumn), Me.dt750_097.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.Sys_IdentityColumn), [value], Me.dt750_097.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_097.Sys_NumDicColumn), Me.dt750_097.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.Sys_NumDicColumn), [value], Me.dt750_097.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
