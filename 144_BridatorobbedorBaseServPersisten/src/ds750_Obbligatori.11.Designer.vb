Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public ReadOnly Property N17c24(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c24Column), dt750_027.N17c24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModRN17_24_24C As Short
            Get
                Return GetFieldShort(Me(dt750_027.NumModRN17_24_24CColumn), dt750_027.NumModRN17_24_24CColumn.ColumnName)
            End Get
            Set
                SetField(Me(dt750_027.NumModRN17_24_24CColumn), Value, dt750_027.NumModRN17_24_24CColumn.ColumnName)
            End Set
        End Property
        
        Public Property N17c25() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c25Column), dt750_027.N17c25Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c25Column), Value, dt750_027.N17c25Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c25(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c25Column), dt750_027.N17c25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c26() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c26Column), dt750_027.N17c26Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c26Column), Value, dt750_027.N17c26Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c26(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c26Column), dt750_027.N17c26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c27() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c27Column), dt750_027.N17c27Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c27Column), Value, dt750_027.N17c27Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c27(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c27Column), dt750_027.N17c27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c28() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c28Column), dt750_027.N17c28Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c28Column), Value, dt750_027.N17c28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c28(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c28Column), dt750_027.N17c28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c29() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c29Column), dt750_027.N17c29Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c29Column), Value, dt750_027.N17c29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c29(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c29Column), dt750_027.N17c29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c30() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c30Column), dt750_027.N17c30Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c30Column), Value, dt750_027.N17c30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c30(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c30Column), dt750_027.N17c30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c31() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c31Column), dt750_027.N17c31Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c31Column), Value, dt750_027.N17c31Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c31(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c31Column), dt750_027.N17c31Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c32() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c32Column), dt750_027.N17c32Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c32Column), Value, dt750_027.N17c32Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c32(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c32Column), dt750_027.N17c32Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c33() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c33Column), dt750_027.N17c33Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c33Column), Value, dt750_027.N17c33Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c33(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c33Column), dt750_027.N17c33Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c34() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c34Column), dt750_027.N17c34Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c34Column), Value, dt750_027.N17c34Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c34(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c34Column), dt750_027.N17c34Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c35() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c35Column), dt750_027.N17c35Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c35Column), Value, dt750_027.N17c35Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c35(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c35Column), dt750_027.N17c35Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModRN17_33_35A As Short
            Get
                Return GetFieldShort(Me(dt750_027.NumModRN17_33_35AColumn), dt750_027.NumModRN17_33_35AColumn.ColumnName)
            End Get
            Set
                SetField(Me(dt750_027.NumModRN17_33_35AColumn), Value, dt750_027.NumModRN17_33_35AColumn.ColumnName)
            End Set
        End Property
        
        Public Property N17c36() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c36Column), dt750_027.N17c36Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c36Column), Value, dt750_027.N17c36Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c36(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c36Column), dt750_027.N17c36Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c37() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c37Column), dt750_027.N17c37Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c37Column), Value, dt750_027.N17c37Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c37(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c37Column), dt750_027.N17c37Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c38() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c38Column), dt750_027.N17c38Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c38Column), Value, dt750_027.N17c38Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c38(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c38Column), dt750_027.N17c38Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c39() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c39Column), dt750_027.N17c39Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c39Column), Value, dt750_027.N17c39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c39(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c39Column), dt750_027.N17c39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c40() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c40Column), dt750_027.N17c40Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c40Column), Value, dt750_027.N17c40Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c40(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c40Column), dt750_027.N17c40Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c41() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c41Column), dt750_027.N17c41Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c41Column), Value, dt750_027.N17c41Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c41(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c41Column), dt750_027.N17c41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c42() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c42Column), dt750_027.N17c42Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c42Column), Value, dt750_027.N17c42Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c42(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c42Column), dt750_027.N17c42Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c43() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c43Column), dt750_027.N17c43Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c43Column), Value, dt750_027.N17c43Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c43(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c43Column), dt750_027.N17c43Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c1 As String
            Get
                Return GetFieldString(Me(dt750_027.N19c1Column), dt750_027.N19c1Column.ColumnName)
            End Get
            Set
                SetField(Me(dt750_027.N19c1Column), Value, dt750_027.N19c1Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c2() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N19c2Column), dt750_027.N19c2Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N19c2Column), Value, dt750_027.N19c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N19c2Column), dt750_027.N19c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c3 As String
            Get
                Return GetFieldString(Me(dt750_027.N19c3Column), dt750_027.N19c3Column.ColumnName)
            End Get
            Set
                SetField(Me(dt750_027.N19c3Column), Value, dt750_027.N19c3Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c4() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N19c4Column), dt750_027.N19c4Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N19c4Column), Value, dt750_027.N19c4Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
