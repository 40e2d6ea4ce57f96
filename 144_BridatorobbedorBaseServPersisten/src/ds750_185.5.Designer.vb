Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_185Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property ImpN17ErogVenezia(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17ErogVeneziaColumn), Me.dt750_185.ImpN17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17AltriOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17AltriOneriColumn), Me.dt750_185.ImpN17AltriOneriColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17AltriOneriColumn), value, Me.dt750_185.ImpN17AltriOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17AltriOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17AltriOneriColumn), Me.dt750_185.ImpN17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c10() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c10Column), Me.dt750_185.ImpN17c10Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c10Column), value, Me.dt750_185.ImpN17c10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c10(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c10Column), Me.dt750_185.ImpN17c10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c11Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo1Column), Me.dt750_185.ImpN17c11Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c11Tipo1Column), value, Me.dt750_185.ImpN17c11Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c11Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo1Column), Me.dt750_185.ImpN17c11Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c11Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo2Column), Me.dt750_185.ImpN17c11Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c11Tipo2Column), value, Me.dt750_185.ImpN17c11Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c11Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo2Column), Me.dt750_185.ImpN17c11Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c11Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo3Column), Me.dt750_185.ImpN17c11Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c11Tipo3Column), value, Me.dt750_185.ImpN17c11Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c11Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo3Column), Me.dt750_185.ImpN17c11Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c12Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo1Column), Me.dt750_185.ImpN17c12Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c12Tipo1Column), value, Me.dt750_185.ImpN17c12Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c12Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo1Column), Me.dt750_185.ImpN17c12Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c12Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo2Column), Me.dt750_185.ImpN17c12Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c12Tipo2Column), value, Me.dt750_185.ImpN17c12Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c12Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo2Column), Me.dt750_185.ImpN17c12Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c12Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo3Column), Me.dt750_185.ImpN17c12Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c12Tipo3Column), value, Me.dt750_185.ImpN17c12Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c12Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo3Column), Me.dt750_185.ImpN17c12Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c13Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo1Column), Me.dt750_185.ImpN17c13Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c13Tipo1Column), value, Me.dt750_185.ImpN17c13Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c13Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo1Column), Me.dt750_185.ImpN17c13Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c13Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo2Column), Me.dt750_185.ImpN17c13Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c13Tipo2Column), value, Me.dt750_185.ImpN17c13Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c13Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo2Column), Me.dt750_185.ImpN17c13Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c13Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo3Column), Me.dt750_185.ImpN17c13Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c13Tipo3Column), value, Me.dt750_185.ImpN17c13Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c13Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo3Column), Me.dt750_185.ImpN17c13Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c14Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo1Column), Me.dt750_185.ImpN17c14Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c14Tipo1Column), value, Me.dt750_185.ImpN17c14Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c14Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo1Column), Me.dt750_185.ImpN17c14Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c14Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo2Column), Me.dt750_185.ImpN17c14Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c14Tipo2Column), value, Me.dt750_185.ImpN17c14Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c14Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo2Column), Me.dt750_185.ImpN17c14Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c14Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo3Column), Me.dt750_185.ImpN17c14Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c14Tipo3Column), value, Me.dt750_185.ImpN17c14Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c14Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo3Column), Me.dt750_185.ImpN17c14Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c16Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo1Column), Me.dt750_185.ImpN17c16Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c16Tipo1Column), value, Me.dt750_185.ImpN17c16Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c16Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo1Column), Me.dt750_185.ImpN17c16Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c16Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo2Column), Me.dt750_185.ImpN17c16Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c16Tipo2Column), value, Me.dt750_185.ImpN17c16Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c16Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo2Column), Me.dt750_185.ImpN17c16Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c16Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo3Column), Me.dt750_185.ImpN17c16Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c16Tipo3Column), value, Me.dt750_185.ImpN17c16Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c16Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo3Column), Me.dt750_185.ImpN17c16Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c17Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo1Column), Me.dt750_185.ImpN17c17Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c17Tipo1Column), value, Me.dt750_185.ImpN17c17Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c17Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo1Column), Me.dt750_185.ImpN17c17Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c17Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo2Column), Me.dt750_185.ImpN17c17Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c17Tipo2Column), value, Me.dt750_185.ImpN17c17Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c17Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo2Column), Me.dt750_185.ImpN17c17Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c17Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo3Column), Me.dt750_185.ImpN17c17Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c17Tipo3Column), value, Me.dt750_185.ImpN17c17Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c17Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo3Column), Me.dt750_185.ImpN17c17Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c24Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c24Tipo1Column), Me.dt750_185.ImpN17c24Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c24Tipo1Column), value, Me.dt750_185.ImpN17c24Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c24Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c24Tipo1Column), Me.dt750_185.ImpN17c24Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
