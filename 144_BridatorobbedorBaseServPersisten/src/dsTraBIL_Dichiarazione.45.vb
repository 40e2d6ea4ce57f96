Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This figure has only the sign-aware read in this class. There is no setter here to write
        ''' it.
        ''' </summary>
        Public ReadOnly Property CIIOltre5(bolNegative As Boolean) As Long
            Get
                ' The helper receives three things: the raw cell from Me(column), the column's
                ' name, and the flag. Renaming the column in _BIL_005DataTable changes the name
                ' passed here.
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CIIOltre5Column), Me.dtBIL_005.CIIOltre5Column.ColumnName, bolNegative), Long)
            End Get
        End Property
        ''' <summary>
        ''' Each amount has two forms on the same column: a read/write property and a read-only
        ''' overload taking bolNegative. A value stored through this setter is the same cell the
        ''' overload reads.
        ''' </summary>
        Public Property ValIniFndSvalCII As Long
            Get
                ' CType converts the helper's result to Long. Under Option Strict Off, a result
                ' that cannot be converted fails here, at read time.
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.ValIniFndSvalCIIColumn), Me.dtBIL_005.ValIniFndSvalCIIColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                ' The write path never receives bolNegative. Sign handling applies only when the
                ' value is read through the overload.
                Me.SetField(Of Long)(Me(Me.dtBIL_005.ValIniFndSvalCIIColumn), value, Me.dtBIL_005.ValIniFndSvalCIIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB picks this overload when an argument is supplied. ValIniFndSvalCII with no argument
        ''' resolves to the plain property above.
        ''' </summary>
        Public ReadOnly Property ValIniFndSvalCII(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.ValIniFndSvalCIIColumn), Me.dtBIL_005.ValIniFndSvalCIIColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        ''' <summary>
        ''' The value is held as Short, so only -32768 to 32767 fit. Under Option Strict Off,
        ''' assigning an Integer such as 40000 compiles but raises OverflowException at the
        ''' assignment.
        ''' </summary>
        Public Property CalcValIniFSvalCII As Short
            Get
                Return CType(Me.GetFieldShort(Me(Me.dtBIL_005.CalcValIniFSvalCIIColumn), Me.dtBIL_005.CalcValIniFSvalCIIColumn.ColumnName), Short)
            End Get
            Set(value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_005.CalcValIniFSvalCIIColumn), value, Me.dtBIL_005.CalcValIniFSvalCIIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Stored and returned as String through the same SetField and GetFieldString path as the
        ''' text notes.
        ''' </summary>
        Public Property IncludiFndSvalCII As String
            Get
                Return CType(Me.GetFieldString(Me(Me.dtBIL_005.IncludiFndSvalCIIColumn), Me.dtBIL_005.IncludiFndSvalCIIColumn.ColumnName), String)
            End Get
            Set(value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_005.IncludiFndSvalCIIColumn), value, Me.dtBIL_005.IncludiFndSvalCIIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The increase, decrease and final-value figures follow the same pair as the initial
        ''' value. Each pair must keep referring to bridator own column, or a write and a sign-aware read
        ''' would touch different cells.
        ''' </summary>
        Public Property IncreFndSvalCII As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.IncreFndSvalCIIColumn), Me.dtBIL_005.IncreFndSvalCIIColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.IncreFndSvalCIIColumn), value, Me.dtBIL_005.IncreFndSvalCIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IncreFndSvalCII(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.IncreFndSvalCIIColumn), Me.dtBIL_005.IncreFndSvalCIIColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property DecreFndSvalCII As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.DecreFndSvalCIIColumn), Me.dtBIL_005.DecreFndSvalCIIColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.DecreFndSvalCIIColumn), value, Me.dtBIL_005.DecreFndSvalCIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DecreFndSvalCII(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.DecreFndSvalCIIColumn), Me.dtBIL_005.DecreFndSvalCIIColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property ValFinFndSvalCII As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.ValFinFndSvalCIIColumn), Me.dtBIL_005.ValFinFndSvalCIIColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.ValFinFndSvalCIIColumn), value, Me.dtBIL_005.ValFinFndSvalCIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValFinFndSvalCII(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.ValFinFndSvalCIIColumn), Me.dtBIL_005.ValFinFndSvalCIIColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        ''' <summary>
        ''' Text notes have only the plain read/write form. No bolNegative overload exists for
        ''' String columns.
        ''' </summary>
        Public Property CommentoCIIVar As String
            Get
                Return CType(Me.GetFieldString(Me(Me.dtBIL_005.CommentoCIIVarColumn), Me.dtBIL_005.CommentoCIIVarColumn.ColumnName), String)
            End Get
            Set(value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_005.CommentoCIIVarColumn), value, Me.dtBIL_005.CommentoCIIVarColumn.ColumnName)
            End Set
        End Property
        Public Property IntroCIIGeo As String
            Get
                Return CType(Me.GetFieldString(Me(Me.dtBIL_005.IntroCIIGeoColumn), Me.dtBIL_005.IntroCIIGeoColumn.ColumnName), String)
            End Get
            Set(value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_005.IntroCIIGeoColumn), value, Me.dtBIL_005.IntroCIIGeoColumn.ColumnName)
            End Set
        End Property
        Public Property CommentoCIIGeo As String
            Get
                Return CType(Me.GetFieldString(Me(Me.dtBIL_005.CommentoCIIGeoColumn), Me.dtBIL_005.CommentoCIIGeoColumn.ColumnName), String)
            End Get
            Set(value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_005.CommentoCIIGeoColumn), value, Me.dtBIL_005.CommentoCIIGeoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Q_CII1 through Q_CII5quater form one series, each with the plain property and the
        ''' sign-aware read. Adding an item needs a matching Column property on _BIL_005DataTable,
        ''' because the accessors refer to it by name and will not compile without it.
        ''' </summary>
        Public Property Q_CII1 As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII1Column), Me.dtBIL_005.Q_CII1Column.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.Q_CII1Column), value, Me.dtBIL_005.Q_CII1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag is passed on unchanged. The stored cell is read, not rewritten, whichever value
        ''' is given.
        ''' </summary>
        Public ReadOnly Property Q_CII1(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII1Column), Me.dtBIL_005.Q_CII1Column.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property Q_CII2 As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII2Column), Me.dtBIL_005.Q_CII2Column.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.Q_CII2Column), value, Me.dtBIL_005.Q_CII2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_CII2(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII2Column), Me.dtBIL_005.Q_CII2Column.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property Q_CII3 As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII3Column), Me.dtBIL_005.Q_CII3Column.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.Q_CII3Column), value, Me.dtBIL_005.Q_CII3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_CII3(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII3Column), Me.dtBIL_005.Q_CII3Column.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property Q_CII4 As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII4Column), Me.dtBIL_005.Q_CII4Column.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.Q_CII4Column), value, Me.dtBIL_005.Q_CII4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_CII4(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII4Column), Me.dtBIL_005.Q_CII4Column.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property Q_CII5 As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII5Column), Me.dtBIL_005.Q_CII5Column.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.Q_CII5Column), value, Me.dtBIL_005.Q_CII5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_CII5(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII5Column), Me.dtBIL_005.Q_CII5Column.ColumnName, bolNegative), Long)
            End Get
        End Property
        ''' <summary>
        ''' The bis, ter and quater items sit between Q_CII5 and the following members. They use the
        ''' same column-per-property pairing as the numbered ones.
        ''' </summary>
        Public Property Q_CII5bis As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII5bisColumn), Me.dtBIL_005.Q_CII5bisColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.Q_CII5bisColumn), value, Me.dtBIL_005.Q_CII5bisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_CII5bis(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII5bisColumn), Me.dtBIL_005.Q_CII5bisColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property Q_CII5ter As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII5terColumn), Me.dtBIL_005.Q_CII5terColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.Q_CII5terColumn), value, Me.dtBIL_005.Q_CII5terColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_CII5ter(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII5terColumn), Me.dtBIL_005.Q_CII5terColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property Q_CII5quater As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII5quaterColumn), Me.dtBIL_005.Q_CII5quaterColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.Q_CII5quaterColumn), value, Me.dtBIL_005.Q_CII5quaterColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_CII5quater(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.Q_CII5quaterColumn), Me.dtBIL_005.Q_CII5quaterColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        ''' <summary>
        ''' Introductory text for the Retro series, kept in bridator own String column separate from the
        ''' amounts.
        ''' </summary>
        Public Property IntroCIIRetro As String
            Get
                Return CType(Me.GetFieldString(Me(Me.dtBIL_005.IntroCIIRetroColumn), Me.dtBIL_005.IntroCIIRetroColumn.ColumnName), String)
            End Get
            Set(value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_005.IntroCIIRetroColumn), value, Me.dtBIL_005.IntroCIIRetroColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CII1Retro through CII5Retro repeat the pattern: plain read/write plus a read-only
        ''' overload taking bolNegative.
        ''' </summary>
        Public Property CII1Retro As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII1RetroColumn), Me.dtBIL_005.CII1RetroColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.CII1RetroColumn), value, Me.dtBIL_005.CII1RetroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII1Retro(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII1RetroColumn), Me.dtBIL_005.CII1RetroColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property CII2Retro As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII2RetroColumn), Me.dtBIL_005.CII2RetroColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.CII2RetroColumn), value, Me.dtBIL_005.CII2RetroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII2Retro(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII2RetroColumn), Me.dtBIL_005.CII2RetroColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property CII3Retro As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII3RetroColumn), Me.dtBIL_005.CII3RetroColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.CII3RetroColumn), value, Me.dtBIL_005.CII3RetroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII3Retro(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII3RetroColumn), Me.dtBIL_005.CII3RetroColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property CII4Retro As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII4RetroColumn), Me.dtBIL_005.CII4RetroColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.CII4RetroColumn), value, Me.dtBIL_005.CII4RetroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII4Retro(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII4RetroColumn), Me.dtBIL_005.CII4RetroColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        Public Property CII5Retro As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII5RetroColumn), Me.dtBIL_005.CII5RetroColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.CII5RetroColumn), value, Me.dtBIL_005.CII5RetroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5Retro(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII5RetroColumn), Me.dtBIL_005.CII5RetroColumn.ColumnName, bolNegative), Long)
            End Get
        End Property
        ''' <summary>
        ''' Only the plain read/write form exists for this figure. Through this row it cannot be
        ''' read with the bolNegative flag.
        ''' </summary>
        Public Property CII5quaterRetro As Long
            Get
                Return CType(Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterRetroColumn), Me.dtBIL_005.CII5quaterRetroColumn.ColumnName), Long)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.CII5quaterRetroColumn), value, Me.dtBIL_005.CII5quaterRetroColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
