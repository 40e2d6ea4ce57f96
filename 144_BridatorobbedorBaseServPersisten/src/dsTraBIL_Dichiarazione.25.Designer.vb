Option Strict Off
Option Explicit On

Imports System

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_008 As dsTraBIL_Dichiarazione._BIL_008DataTable
        
        Public Property A() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AColumn), Me.dtBIL_008.AColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.AColumn), value, Me.dtBIL_008.AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property A(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AColumn), Me.dtBIL_008.AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B6a() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B6aColumn), Me.dtBIL_008.B6aColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B6aColumn), value, Me.dtBIL_008.B6aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B6a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B6aColumn), Me.dtBIL_008.B6aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B6b() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B6bColumn), Me.dtBIL_008.B6bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B6bColumn), value, Me.dtBIL_008.B6bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B6b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B6bColumn), Me.dtBIL_008.B6bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B8Canoni() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_008.B8CanoniColumn), Me.dtBIL_008.B8CanoniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Of Decimal)(Me.Item(Me.dtBIL_008.B8CanoniColumn), value, Me.dtBIL_008.B8CanoniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B8Canoni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_008.B8CanoniColumn), Me.dtBIL_008.B8CanoniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B8Godimento() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_008.B8GodimentoColumn), Me.dtBIL_008.B8GodimentoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Of Decimal)(Me.Item(Me.dtBIL_008.B8GodimentoColumn), value, Me.dtBIL_008.B8GodimentoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B8Godimento(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_008.B8GodimentoColumn), Me.dtBIL_008.B8GodimentoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B9() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B9Column), Me.dtBIL_008.B9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B9Column), value, Me.dtBIL_008.B9Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B9Column), Me.dtBIL_008.B9Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B10() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B10Column), Me.dtBIL_008.B10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B10Column), value, Me.dtBIL_008.B10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B10Column), Me.dtBIL_008.B10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B11a() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B11aColumn), Me.dtBIL_008.B11aColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B11aColumn), value, Me.dtBIL_008.B11aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B11a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B11aColumn), Me.dtBIL_008.B11aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B11b() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B11bColumn), Me.dtBIL_008.B11bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B11bColumn), value, Me.dtBIL_008.B11bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B11b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B11bColumn), Me.dtBIL_008.B11bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Diff() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffColumn), Me.dtBIL_008.DiffColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.DiffColumn), value, Me.dtBIL_008.DiffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffColumn), Me.dtBIL_008.DiffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffArroNeg() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffArroNegColumn), Me.dtBIL_008.DiffArroNegColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.DiffArroNegColumn), value, Me.dtBIL_008.DiffArroNegColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffArroNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffArroNegColumn), Me.dtBIL_008.DiffArroNegColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B141() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B141Column), Me.dtBIL_008.B141Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B141Column), value, Me.dtBIL_008.B141Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B141(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B141Column), Me.dtBIL_008.B141Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C151() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C151Column), Me.dtBIL_008.C151Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C151Column), value, Me.dtBIL_008.C151Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C151(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C151Column), Me.dtBIL_008.C151Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C152() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C152Column), Me.dtBIL_008.C152Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C152Column), value, Me.dtBIL_008.C152Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C152(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C152Column), Me.dtBIL_008.C152Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C153() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C153Column), Me.dtBIL_008.C153Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C153Column), value, Me.dtBIL_008.C153Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C153(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C153Column), Me.dtBIL_008.C153Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C154() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C154Column), Me.dtBIL_008.C154Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C154Column), value, Me.dtBIL_008.C154Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C154(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C154Column), Me.dtBIL_008.C154Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C155() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C155Column), Me.dtBIL_008.C155Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C155Column), value, Me.dtBIL_008.C155Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C155(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C155Column), Me.dtBIL_008.C155Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C15() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C15Column), Me.dtBIL_008.C15Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C15Column), value, Me.dtBIL_008.C15Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C15(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C15Column), Me.dtBIL_008.C15Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a1Column), Me.dtBIL_008.C16a1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a1Column), value, Me.dtBIL_008.C16a1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a1Column), Me.dtBIL_008.C16a1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a2Column), Me.dtBIL_008.C16a2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a2Column), value, Me.dtBIL_008.C16a2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a2Column), Me.dtBIL_008.C16a2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a3() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a3Column), Me.dtBIL_008.C16a3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a3Column), value, Me.dtBIL_008.C16a3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a3Column), Me.dtBIL_008.C16a3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a4Column), Me.dtBIL_008.C16a4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a4Column), value, Me.dtBIL_008.C16a4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a4Column), Me.dtBIL_008.C16a4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a5() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a5Column), Me.dtBIL_008.C16a5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a5Column), value, Me.dtBIL_008.C16a5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a5Column), Me.dtBIL_008.C16a5Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
