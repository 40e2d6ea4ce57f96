Option Strict Off
Option Explicit On

Partial Public Class ds750_185
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_185Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property QuotaN17c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c5Column), Me.dt750_185.QuotaN17c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c6Column), Me.dt750_185.QuotaN17c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c6Column), value, Me.dt750_185.QuotaN17c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c6Column), Me.dt750_185.QuotaN17c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c7Column), Me.dt750_185.QuotaN17c7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c7Column), value, Me.dt750_185.QuotaN17c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c7Column), Me.dt750_185.QuotaN17c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c8Column), Me.dt750_185.QuotaN17c8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c8Column), value, Me.dt750_185.QuotaN17c8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c8Column), Me.dt750_185.QuotaN17c8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17Verde() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17VerdeColumn), Me.dt750_185.QuotaN17VerdeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17VerdeColumn), value, Me.dt750_185.QuotaN17VerdeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17VerdeColumn), Me.dt750_185.QuotaN17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17VerdeCond() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17VerdeCondColumn), Me.dt750_185.QuotaN17VerdeCondColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17VerdeCondColumn), value, Me.dt750_185.QuotaN17VerdeCondColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17VerdeCondColumn), Me.dt750_185.QuotaN17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c15Tipo1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo1Column), Me.dt750_185.QuotaN17c15Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c15Tipo1Column), value, Me.dt750_185.QuotaN17c15Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c15Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo1Column), Me.dt750_185.QuotaN17c15Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c15Tipo2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo2Column), Me.dt750_185.QuotaN17c15Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c15Tipo2Column), value, Me.dt750_185.QuotaN17c15Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c15Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo2Column), Me.dt750_185.QuotaN17c15Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c15Tipo3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo3Column), Me.dt750_185.QuotaN17c15Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c15Tipo3Column), value, Me.dt750_185.QuotaN17c15Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c15Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo3Column), Me.dt750_185.QuotaN17c15Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c18Tipo1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo1Column), Me.dt750_185.QuotaN17c18Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c18Tipo1Column), value, Me.dt750_185.QuotaN17c18Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c18Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo1Column), Me.dt750_185.QuotaN17c18Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c18Tipo2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo2Column), Me.dt750_185.QuotaN17c18Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c18Tipo2Column), value, Me.dt750_185.QuotaN17c18Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c18Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo2Column), Me.dt750_185.QuotaN17c18Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c18Tipo3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo3Column), Me.dt750_185.QuotaN17c18Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c18Tipo3Column), value, Me.dt750_185.QuotaN17c18Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c18Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo3Column), Me.dt750_185.QuotaN17c18Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c19Tipo1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo1Column), Me.dt750_185.QuotaN17c19Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c19Tipo1Column), value, Me.dt750_185.QuotaN17c19Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c19Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo1Column), Me.dt750_185.QuotaN17c19Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c19Tipo2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo2Column), Me.dt750_185.QuotaN17c19Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c19Tipo2Column), value, Me.dt750_185.QuotaN17c19Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c19Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo2Column), Me.dt750_185.QuotaN17c19Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c19Tipo3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo3Column), Me.dt750_185.QuotaN17c19Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c19Tipo3Column), value, Me.dt750_185.QuotaN17c19Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c19Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo3Column), Me.dt750_185.QuotaN17c19Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c29() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c29Column), Me.dt750_185.QuotaN17c29Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c29Column), value, Me.dt750_185.QuotaN17c29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c29(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c29Column), Me.dt750_185.QuotaN17c29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c30() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c30Column), Me.dt750_185.QuotaN17c30Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c30Column), value, Me.dt750_185.QuotaN17c30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c30(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c30Column), Me.dt750_185.QuotaN17c30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c31() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c31Column), Me.dt750_185.QuotaN17c31Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c31Column), value, Me.dt750_185.QuotaN17c31Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c31(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c31Column), Me.dt750_185.QuotaN17c31Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c32() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c32Column), Me.dt750_185.QuotaN17c32Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c32Column), value, Me.dt750_185.QuotaN17c32Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c32(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c32Column), Me.dt750_185.QuotaN17c32Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c33() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c33Column), Me.dt750_185.QuotaN17c33Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c33Column), value, Me.dt750_185.QuotaN17c33Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c33(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c33Column), Me.dt750_185.QuotaN17c33Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c34() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c34Column), Me.dt750_185.QuotaN17c34Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c34Column), value, Me.dt750_185.QuotaN17c34Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c34(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c34Column), Me.dt750_185.QuotaN17c34Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c35() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c35Column), Me.dt750_185.QuotaN17c35Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c35Column), value, Me.dt750_185.QuotaN17c35Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c35(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c35Column), Me.dt750_185.QuotaN17c35Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
