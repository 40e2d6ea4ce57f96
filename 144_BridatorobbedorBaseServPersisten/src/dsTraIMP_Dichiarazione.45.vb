Imports System.Xml.Serialization
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase


    Partial Public Class _IMP_072Row
        Inherits DataRowBase

        ''' <summary>
        ''' Sections F99, F100 and F102 each hold four code and amount pairs lettered A to D. A code
        ''' and bridator amount sit in separate columns and are set independently, so nothing in this row
        ''' keeps a pair consistent.
        ''' </summary>
        Public Property F99CodA() As String
            Get
                ' The cell is read through the row's default indexer before the helper runs. On a
                ' row in Deleted state, ADO.NET throws here and the helper never receives the
                ' call.
                Return GetFieldString(Me(Me.dtIMP_072.F99CodAColumn), Me.dtIMP_072.F99CodAColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The helper is handed the cell's current value, the new value and the column
                ' name, in that order. The name is taken from the column object itself, so a
                ' column rename does not break the call.
                SetField(Me(Me.dtIMP_072.F99CodAColumn), value, Me.dtIMP_072.F99CodAColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is passed straight through to the helper. The plain F99ImpA property below is
        ''' this same read with the flag fixed at False, so F99ImpA and F99ImpA(False) return the
        ''' same value.
        ''' </summary>
        Public ReadOnly Property F99ImpA(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99ImpAColumn), Me.dtIMP_072.F99ImpAColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This shares one column with the flagged overload above. Only this form has a setter, and
        ''' the value set reaches the helper as given, with no sign handling on write, so a value
        ''' read with True must not be written back unchanged unless the sign is meant to be stored.
        ''' </summary>
        Public Property F99ImpA() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99ImpAColumn), Me.dtIMP_072.F99ImpAColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Amounts are stored through Long, so the setter accepts only whole numbers. Any
                ' fractional figure has to be rounded by the caller before assignment.
                SetField(Me(Me.dtIMP_072.F99ImpAColumn), value, Me.dtIMP_072.F99ImpAColumn.ColumnName)
            End Set
        End Property

        Public Property F99CodB() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F99CodBColumn), Me.dtIMP_072.F99CodBColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F99CodBColumn), value, Me.dtIMP_072.F99CodBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F99ImpB(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99ImpBColumn), Me.dtIMP_072.F99ImpBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F99ImpB() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99ImpBColumn), Me.dtIMP_072.F99ImpBColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F99ImpBColumn), value, Me.dtIMP_072.F99ImpBColumn.ColumnName)
            End Set
        End Property

        Public Property F99CodC() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F99CodCColumn), Me.dtIMP_072.F99CodCColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F99CodCColumn), value, Me.dtIMP_072.F99CodCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F99ImpC(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99ImpCColumn), Me.dtIMP_072.F99ImpCColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F99ImpC() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99ImpCColumn), Me.dtIMP_072.F99ImpCColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F99ImpCColumn), value, Me.dtIMP_072.F99ImpCColumn.ColumnName)
            End Set
        End Property

        Public Property F99CodD() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F99CodDColumn), Me.dtIMP_072.F99CodDColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F99CodDColumn), value, Me.dtIMP_072.F99CodDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F99ImpD(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99ImpDColumn), Me.dtIMP_072.F99ImpDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F99ImpD() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99ImpDColumn), Me.dtIMP_072.F99ImpDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F99ImpDColumn), value, Me.dtIMP_072.F99ImpDColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the lettered pairs, this amount has no code column beside it. F100 has the same
        ''' shape.
        ''' </summary>
        Public ReadOnly Property F99(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99Column), Me.dtIMP_072.F99Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F99() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F99Column), Me.dtIMP_072.F99Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F99Column), value, Me.dtIMP_072.F99Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This block follows the same pattern as F99: a code with getter and setter, a flagged
        ''' read of the amount, and a plain amount property for each letter.
        ''' </summary>
        Public Property F100CodA() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F100CodAColumn), Me.dtIMP_072.F100CodAColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F100CodAColumn), value, Me.dtIMP_072.F100CodAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F100ImpA(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100ImpAColumn), Me.dtIMP_072.F100ImpAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F100ImpA() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100ImpAColumn), Me.dtIMP_072.F100ImpAColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F100ImpAColumn), value, Me.dtIMP_072.F100ImpAColumn.ColumnName)
            End Set
        End Property

        Public Property F100CodB() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F100CodBColumn), Me.dtIMP_072.F100CodBColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F100CodBColumn), value, Me.dtIMP_072.F100CodBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F100ImpB(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100ImpBColumn), Me.dtIMP_072.F100ImpBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F100ImpB() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100ImpBColumn), Me.dtIMP_072.F100ImpBColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F100ImpBColumn), value, Me.dtIMP_072.F100ImpBColumn.ColumnName)
            End Set
        End Property

        Public Property F100CodC() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F100CodCColumn), Me.dtIMP_072.F100CodCColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F100CodCColumn), value, Me.dtIMP_072.F100CodCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F100ImpC(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100ImpCColumn), Me.dtIMP_072.F100ImpCColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F100ImpC() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100ImpCColumn), Me.dtIMP_072.F100ImpCColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F100ImpCColumn), value, Me.dtIMP_072.F100ImpCColumn.ColumnName)
            End Set
        End Property

        Public Property F100CodD() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F100CodDColumn), Me.dtIMP_072.F100CodDColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F100CodDColumn), value, Me.dtIMP_072.F100CodDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F100ImpD(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100ImpDColumn), Me.dtIMP_072.F100ImpDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F100ImpD() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100ImpDColumn), Me.dtIMP_072.F100ImpDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F100ImpDColumn), value, Me.dtIMP_072.F100ImpDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F100(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100Column), Me.dtIMP_072.F100Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F100() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F100Column), Me.dtIMP_072.F100Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F100Column), value, Me.dtIMP_072.F100Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' F101 is a lone amount with no codes or lettered amounts. F102 below has lettered pairs
        ''' but no lone amount. Code that walks the sections cannot assume each one exposes the same
        ''' set of members.
        ''' </summary>
        Public ReadOnly Property F101(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F101Column), Me.dtIMP_072.F101Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F101() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F101Column), Me.dtIMP_072.F101Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F101Column), value, Me.dtIMP_072.F101Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The pattern repeats here through letter D, and the section ends without a single F102
        ''' amount.
        ''' </summary>
        Public Property F102CodA() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F102CodAColumn), Me.dtIMP_072.F102CodAColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F102CodAColumn), value, Me.dtIMP_072.F102CodAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F102ImpA(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F102ImpAColumn), Me.dtIMP_072.F102ImpAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F102ImpA() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F102ImpAColumn), Me.dtIMP_072.F102ImpAColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F102ImpAColumn), value, Me.dtIMP_072.F102ImpAColumn.ColumnName)
            End Set
        End Property

        Public Property F102CodB() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F102CodBColumn), Me.dtIMP_072.F102CodBColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F102CodBColumn), value, Me.dtIMP_072.F102CodBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F102ImpB(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F102ImpBColumn), Me.dtIMP_072.F102ImpBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F102ImpB() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F102ImpBColumn), Me.dtIMP_072.F102ImpBColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F102ImpBColumn), value, Me.dtIMP_072.F102ImpBColumn.ColumnName)
            End Set
        End Property

        Public Property F102CodC() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F102CodCColumn), Me.dtIMP_072.F102CodCColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F102CodCColumn), value, Me.dtIMP_072.F102CodCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F102ImpC(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F102ImpCColumn), Me.dtIMP_072.F102ImpCColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F102ImpC() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F102ImpCColumn), Me.dtIMP_072.F102ImpCColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F102ImpCColumn), value, Me.dtIMP_072.F102ImpCColumn.ColumnName)
            End Set
        End Property

        Public Property F102CodD() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.F102CodDColumn), Me.dtIMP_072.F102CodDColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtIMP_072.F102CodDColumn), value, Me.dtIMP_072.F102CodDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F102ImpD(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F102ImpDColumn), Me.dtIMP_072.F102ImpDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F102ImpD() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.F102ImpDColumn), Me.dtIMP_072.F102ImpDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtIMP_072.F102ImpDColumn), value, Me.dtIMP_072.F102ImpDColumn.ColumnName)
            End Set
        End Property


    End Class


End Class
