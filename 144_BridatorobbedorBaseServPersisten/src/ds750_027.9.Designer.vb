Option Strict Off
Option Explicit On


Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N17c24(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c24Column), Me.dt750_027.N17c24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModRN17_24_24C() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dt750_027.NumModRN17_24_24CColumn), Me.dt750_027.NumModRN17_24_24CColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(MyBase.Item(Me.dt750_027.NumModRN17_24_24CColumn), value, Me.dt750_027.NumModRN17_24_24CColumn.ColumnName)
            End Set
        End Property
        
        Public Property N17c25() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c25Column), Me.dt750_027.N17c25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c25Column), value, Me.dt750_027.N17c25Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c25(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c25Column), Me.dt750_027.N17c25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c26() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c26Column), Me.dt750_027.N17c26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c26Column), value, Me.dt750_027.N17c26Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c26(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c26Column), Me.dt750_027.N17c26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c27() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c27Column), Me.dt750_027.N17c27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c27Column), value, Me.dt750_027.N17c27Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c27(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c27Column), Me.dt750_027.N17c27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c28() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c28Column), Me.dt750_027.N17c28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c28Column), value, Me.dt750_027.N17c28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c28(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c28Column), Me.dt750_027.N17c28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c29() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c29Column), Me.dt750_027.N17c29Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c29Column), value, Me.dt750_027.N17c29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c29(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c29Column), Me.dt750_027.N17c29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c30() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c30Column), Me.dt750_027.N17c30Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c30Column), value, Me.dt750_027.N17c30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c30(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c30Column), Me.dt750_027.N17c30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c31() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c31Column), Me.dt750_027.N17c31Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c31Column), value, Me.dt750_027.N17c31Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c31(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c31Column), Me.dt750_027.N17c31Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c32() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c32Column), Me.dt750_027.N17c32Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c32Column), value, Me.dt750_027.N17c32Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c32(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c32Column), Me.dt750_027.N17c32Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c33() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c33Column), Me.dt750_027.N17c33Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c33Column), value, Me.dt750_027.N17c33Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c33(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c33Column), Me.dt750_027.N17c33Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c34() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c34Column), Me.dt750_027.N17c34Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c34Column), value, Me.dt750_027.N17c34Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c34(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c34Column), Me.dt750_027.N17c34Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c35() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c35Column), Me.dt750_027.N17c35Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c35Column), value, Me.dt750_027.N17c35Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c35(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c35Column), Me.dt750_027.N17c35Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModRN17_33_35A() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dt750_027.NumModRN17_33_35AColumn), Me.dt750_027.NumModRN17_33_35AColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(MyBase.Item(Me.dt750_027.NumModRN17_33_35AColumn), value, Me.dt750_027.NumModRN17_33_35AColumn.ColumnName)
            End Set
        End Property
        
        Public Property N17c36() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c36Column), Me.dt750_027.N17c36Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c36Column), value, Me.dt750_027.N17c36Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c36(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c36Column), Me.dt750_027.N17c36Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c37() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c37Column), Me.dt750_027.N17c37Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c37Column), value, Me.dt750_027.N17c37Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c37(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c37Column), Me.dt750_027.N17c37Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c38() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c38Column), Me.dt750_027.N17c38Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c38Column), value, Me.dt750_027.N17c38Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c38(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c38Column), Me.dt750_027.N17c38Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c39() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c39Column), Me.dt750_027.N17c39Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c39Column), value, Me.dt750_027.N17c39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c39(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c39Column), Me.dt750_027.N17c39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c40() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c40Column), Me.dt750_027.N17c40Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c40Column), value, Me.dt750_027.N17c40Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c40Column), Me.dt750_027.N17c40Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c41() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c41Column), Me.dt750_027.N17c41Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c41Column), value, Me.dt750_027.N17c41Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c41Column), Me.dt750_027.N17c41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c42() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c42Column), Me.dt750_027.N17c42Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c42Column), value, Me.dt750_027.N17c42Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c42Column), Me.dt750_027.N17c42Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c43() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c43Column), Me.dt750_027.N17c43Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c43Column), value, Me.dt750_027.N17c43Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c43(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c43Column), Me.dt750_027.N17c43Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c1() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_027.N19c1Column), Me.dt750_027.N19c1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c1Column), value, Me.dt750_027.N19c1Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c2() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N19c2Column), Me.dt750_027.N19c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c2Column), value, Me.dt750_027.N19c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N19c2Column), Me.dt750_027.N19c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c3() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_027.N19c3Column), Me.dt750_027.N19c3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c3Column), value, Me.dt750_027.N19c3Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c4() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N19c4Column), Me.dt750_027.N19c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c4Column), value, Me.dt750_027.N19c4Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
