Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property FILLER35(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER35Column), Me.dtBIL_005.FILLER35Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER36() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER36Column), Me.dtBIL_005.FILLER36Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtBIL_005.FILLER36Column), value, Me.dtBIL_005.FILLER36Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER36(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER36Column), Me.dtBIL_005.FILLER36Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER37() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.FILLER37Column), Me.dtBIL_005.FILLER37Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtBIL_005.FILLER37Column), value, Me.dtBIL_005.FILLER37Column.ColumnName)
            End Set
        End Property
        
        Public Property FILLER38() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER38Column), Me.dtBIL_005.FILLER38Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER38Column), value, Me.dtBIL_005.FILLER38Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER38(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER38Column), Me.dtBIL_005.FILLER38Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER39() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER39Column), Me.dtBIL_005.FILLER39Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER39Column), value, Me.dtBIL_005.FILLER39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER39(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER39Column), Me.dtBIL_005.FILLER39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER40() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER40Column), Me.dtBIL_005.FILLER40Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER40Column), value, Me.dtBIL_005.FILLER40Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER40Column), Me.dtBIL_005.FILLER40Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER41() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER41Column), Me.dtBIL_005.FILLER41Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER41Column), value, Me.dtBIL_005.FILLER41Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER41Column), Me.dtBIL_005.FILLER41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER42() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER42Column), Me.dtBIL_005.FILLER42Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER42Column), value, Me.dtBIL_005.FILLER42Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER42Column), Me.dtBIL_005.FILLER42Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER43() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER43Column), Me.dtBIL_005.FILLER43Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER43Column), value, Me.dtBIL_005.FILLER43Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER43(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER43Column), Me.dtBIL_005.FILLER43Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER44() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER44Column), Me.dtBIL_005.FILLER44Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER44Column), value, Me.dtBIL_005.FILLER44Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER44(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER44Column), Me.dtBIL_005.FILLER44Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER45() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER45Column), Me.dtBIL_005.FILLER45Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtBIL_005.FILLER45Column), value, Me.dtBIL_005.FILLER45Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER45(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER45Column), Me.dtBIL_005.FILLER45Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER46() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.FILLER46Column), Me.dtBIL_005.FILLER46Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtBIL_005.FILLER46Column), value, Me.dtBIL_005.FILLER46Column.ColumnName)
            End Set
        End Property
        
        Public Property FILLER47() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER47Column), Me.dtBIL_005.FILLER47Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER47Column), value, Me.dtBIL_005.FILLER47Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER47(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER47Column), Me.dtBIL_005.FILLER47Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER48() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER48Column), Me.dtBIL_005.FILLER48Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtBIL_005.FILLER48Column), value, Me.dtBIL_005.FILLER48Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER48(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER48Column), Me.dtBIL_005.FILLER48Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER49() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.FILLER49Column), Me.dtBIL_005.FILLER49Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtBIL_005.FILLER49Column), value, Me.dtBIL_005.FILLER49Column.ColumnName)
            End Set
        End Property
        
        Public Property FILLER50() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER50Column), Me.dtBIL_005.FILLER50Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER50Column), value, Me.dtBIL_005.FILLER50Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER50(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER50Column), Me.dtBIL_005.FILLER50Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER51() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER51Column), Me.dtBIL_005.FILLER51Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER51Column), value, Me.dtBIL_005.FILLER51Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER51(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER51Column), Me.dtBIL_005.FILLER51Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER80() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_005.FILLER80Column), Me.dtBIL_005.FILLER80Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_005.FILLER80Column), value, Me.dtBIL_005.FILLER80Column.ColumnName)
            End Set
        End Property
        
        Public Property CalcDetLoc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.CalcDetLocColumn), Me.dtBIL_005.CalcDetLocColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtBIL_005.CalcDetLocColumn), value, Me.dtBIL_005.CalcDetLocColumn.ColumnName)
            End Set
        End Property
        
        Public Property FILLER52() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER52Column), Me.dtBIL_005.FILLER52Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER52Column), value, Me.dtBIL_005.FILLER52Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER52(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER52Column), Me.dtBIL_005.FILLER52Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER53() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER53Column), Me.dtBIL_005.FILLER53Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER53Column), value, Me.dtBIL_005.FILLER53Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER53(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER53Column), Me.dtBIL_005.FILLER53Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER54() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER54Column), Me.dtBIL_005.FILLER54Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER54Column), value, Me.dtBIL_005.FILLER54Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER54(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER54Column), Me.dtBIL_005.FILLER54Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER55() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER55Column), Me.dtBIL_005.FILLER55Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER55Column), value, Me.dtBIL_005.FILLER55Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER55(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER55Column), Me.dtBIL_005.FILLER55Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER56() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER56Column), Me.dtBIL_005.FILLER56Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER56Column), value, Me.dtBIL_005.FILLER56Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER56(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER56Column), Me.dtBIL_005.FILLER56Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER57() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER57Column), Me.dtBIL_005.FILLER57Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER57Column), value, Me.dtBIL_005.FILLER57Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER57(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER57Column), Me.dtBIL_005.FILLER57Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
