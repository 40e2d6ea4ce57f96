Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_027 As _750_027DataTable
        
        Public Property N5ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5ReddPerdColumn), Me.dt750_027.N5ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N5ReddPerdColumn), value, Me.dt750_027.N5ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N5ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5ReddPerdColumn), Me.dt750_027.N5ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N5RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5RitAccColumn), Me.dt750_027.N5RitAccColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N5RitAccColumn), value, Me.dt750_027.N5RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N5RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5RitAccColumn), Me.dt750_027.N5RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N6ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdColumn), Me.dt750_027.N6ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N6ReddPerdColumn), value, Me.dt750_027.N6ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N6ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdColumn), Me.dt750_027.N6ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N6ReddPerdBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdBisColumn), Me.dt750_027.N6ReddPerdBisColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N6ReddPerdBisColumn), value, Me.dt750_027.N6ReddPerdBisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N6ReddPerdBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdBisColumn), Me.dt750_027.N6ReddPerdBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N7ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ReddPerdColumn), Me.dt750_027.N7ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N7ReddPerdColumn), value, Me.dt750_027.N7ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N7ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ReddPerdColumn), Me.dt750_027.N7ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N7RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7RitAccColumn), Me.dt750_027.N7RitAccColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N7RitAccColumn), value, Me.dt750_027.N7RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N7RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7RitAccColumn), Me.dt750_027.N7RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N7ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ImpEstColumn), Me.dt750_027.N7ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N7ImpEstColumn), value, Me.dt750_027.N7ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N7ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ImpEstColumn), Me.dt750_027.N7ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdColumn), Me.dt750_027.N8ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ReddPerdColumn), value, Me.dt750_027.N8ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdColumn), Me.dt750_027.N8ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccColumn), Me.dt750_027.N8RitAccColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8RitAccColumn), value, Me.dt750_027.N8RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccColumn), Me.dt750_027.N8RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstColumn), Me.dt750_027.N8ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ImpEstColumn), value, Me.dt750_027.N8ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstColumn), Me.dt750_027.N8ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8Altri() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriColumn), Me.dt750_027.N8AltriColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8AltriColumn), value, Me.dt750_027.N8AltriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8Altri(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriColumn), Me.dt750_027.N8AltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ReddPerdA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdAColumn), Me.dt750_027.N8ReddPerdAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ReddPerdAColumn), value, Me.dt750_027.N8ReddPerdAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ReddPerdA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdAColumn), Me.dt750_027.N8ReddPerdAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8RitAccA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccAColumn), Me.dt750_027.N8RitAccAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8RitAccAColumn), value, Me.dt750_027.N8RitAccAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8RitAccA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccAColumn), Me.dt750_027.N8RitAccAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ImpEstA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstAColumn), Me.dt750_027.N8ImpEstAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ImpEstAColumn), value, Me.dt750_027.N8ImpEstAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ImpEstA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstAColumn), Me.dt750_027.N8ImpEstAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8AltriA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriAColumn), Me.dt750_027.N8AltriAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8AltriAColumn), value, Me.dt750_027.N8AltriAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8AltriA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriAColumn), Me.dt750_027.N8AltriAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ReddPerdB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdBColumn), Me.dt750_027.N8ReddPerdBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ReddPerdBColumn), value, Me.dt750_027.N8ReddPerdBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ReddPerdB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdBColumn), Me.dt750_027.N8ReddPerdBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8RitAccB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccBColumn), Me.dt750_027.N8RitAccBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8RitAccBColumn), value, Me.dt750_027.N8RitAccBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8RitAccB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccBColumn), Me.dt750_027.N8RitAccBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ImpEstB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstBColumn), Me.dt750_027.N8ImpEstBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ImpEstBColumn), value, Me.dt750_027.N8ImpEstBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ImpEstB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstBColumn), Me.dt750_027.N8ImpEstBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8AltriB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriBColumn), Me.dt750_027.N8AltriBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8AltriBColumn), value, Me.dt750_027.N8AltriBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8AltriB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriBColumn), Me.dt750_027.N8AltriBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N9ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ReddPerdColumn), Me.dt750_027.N9ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N9ReddPerdColumn), value, Me.dt750_027.N9ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N9ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ReddPerdColumn), Me.dt750_027.N9ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N9RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9RitAccColumn), Me.dt750_027.N9RitAccColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N9RitAccColumn), value, Me.dt750_027.N9RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N9RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9RitAccColumn), Me.dt750_027.N9RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N9ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ImpEstColumn), Me.dt750_027.N9ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N9ImpEstColumn), value, Me.dt750_027.N9ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N9ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ImpEstColumn), Me.dt750_027.N9ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N10ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N10ReddPerdColumn), Me.dt750_027.N10ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N10ReddPerdColumn), value, Me.dt750_027.N10ReddPerdColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
