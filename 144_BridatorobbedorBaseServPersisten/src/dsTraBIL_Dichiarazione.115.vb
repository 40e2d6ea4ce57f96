Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every property below follows one pattern. The getter and the setter both use the column
        ''' with the same name as the property, and they pass that column's name as a separate
        ''' argument, because the helpers receive only the cell value and never the column itself.
        ''' When adding or copying a field, change all four references together. A name left over
        ''' from a copied block would still compile, since every column here is exposed as a String
        ''' of the same table, but it would silently read or write another request item.
        ''' </summary>
        Public Property Rich_N32() As String
            Get
                ' The value is read through GetFieldString rather than converted directly, so
                ' empty cells are dealt with by the shared helper. A plain CStr on a DBNull cell
                ' would throw an InvalidCastException.
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N32Column), Me.dtBIL_088.Rich_N32Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Me(column) is evaluated before SetField runs, so the setter always reads the
                ' current cell first. On a row that has been deleted, that read throws a
                ' DeletedRowInaccessibleException before any write is attempted.
                SetField(Me(Me.dtBIL_088.Rich_N32Column), value, Me.dtBIL_088.Rich_N32Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N33() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N33Column), Me.dtBIL_088.Rich_N33Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N33Column), value, Me.dtBIL_088.Rich_N33Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N34() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N34Column), Me.dtBIL_088.Rich_N34Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N34Column), value, Me.dtBIL_088.Rich_N34Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N35() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N35Column), Me.dtBIL_088.Rich_N35Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N35Column), value, Me.dtBIL_088.Rich_N35Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Rich_N69 is declared between N35 and N36, so declaration order does not follow the item
        ''' numbers. Nothing here depends on that order, because each accessor finds bridator cell
        ''' through bridator own column property and never by position. Reordering or inserting
        ''' properties changes no behaviour.
        ''' </summary>
        Public Property Rich_N69() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N69Column), Me.dtBIL_088.Rich_N69Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N69Column), value, Me.dtBIL_088.Rich_N69Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N36() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N36Column), Me.dtBIL_088.Rich_N36Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N36Column), value, Me.dtBIL_088.Rich_N36Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N37() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N37Column), Me.dtBIL_088.Rich_N37Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N37Column), value, Me.dtBIL_088.Rich_N37Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N38() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N38Column), Me.dtBIL_088.Rich_N38Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N38Column), value, Me.dtBIL_088.Rich_N38Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N39() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N39Column), Me.dtBIL_088.Rich_N39Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N39Column), value, Me.dtBIL_088.Rich_N39Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N40() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N40Column), Me.dtBIL_088.Rich_N40Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N40Column), value, Me.dtBIL_088.Rich_N40Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N41() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N41Column), Me.dtBIL_088.Rich_N41Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N41Column), value, Me.dtBIL_088.Rich_N41Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N42() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N42Column), Me.dtBIL_088.Rich_N42Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N42Column), value, Me.dtBIL_088.Rich_N42Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N43() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N43Column), Me.dtBIL_088.Rich_N43Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N43Column), value, Me.dtBIL_088.Rich_N43Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N44() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N44Column), Me.dtBIL_088.Rich_N44Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N44Column), value, Me.dtBIL_088.Rich_N44Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N45() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N45Column), Me.dtBIL_088.Rich_N45Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N45Column), value, Me.dtBIL_088.Rich_N45Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N46() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N46Column), Me.dtBIL_088.Rich_N46Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N46Column), value, Me.dtBIL_088.Rich_N46Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N47() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N47Column), Me.dtBIL_088.Rich_N47Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N47Column), value, Me.dtBIL_088.Rich_N47Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N50() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N50Column), Me.dtBIL_088.Rich_N50Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N50Column), value, Me.dtBIL_088.Rich_N50Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N51() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N51Column), Me.dtBIL_088.Rich_N51Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N51Column), value, Me.dtBIL_088.Rich_N51Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N52() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N52Column), Me.dtBIL_088.Rich_N52Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N52Column), value, Me.dtBIL_088.Rich_N52Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N53() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N53Column), Me.dtBIL_088.Rich_N53Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N53Column), value, Me.dtBIL_088.Rich_N53Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N54() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N54Column), Me.dtBIL_088.Rich_N54Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N54Column), value, Me.dtBIL_088.Rich_N54Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N55() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N55Column), Me.dtBIL_088.Rich_N55Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N55Column), value, Me.dtBIL_088.Rich_N55Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N57() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N57Column), Me.dtBIL_088.Rich_N57Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N57Column), value, Me.dtBIL_088.Rich_N57Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N58() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N58Column), Me.dtBIL_088.Rich_N58Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N58Column), value, Me.dtBIL_088.Rich_N58Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N61() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N61Column), Me.dtBIL_088.Rich_N61Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N61Column), value, Me.dtBIL_088.Rich_N61Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N64() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N64Column), Me.dtBIL_088.Rich_N64Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N64Column), value, Me.dtBIL_088.Rich_N64Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Rich_N66 comes before Rich_N62 and Rich_N63. As above, the order is free, but the column
        ''' referenced in each accessor must still match the property name.
        ''' </summary>
        Public Property Rich_N66() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N66Column), Me.dtBIL_088.Rich_N66Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N66Column), value, Me.dtBIL_088.Rich_N66Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N62() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N62Column), Me.dtBIL_088.Rich_N62Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N62Column), value, Me.dtBIL_088.Rich_N62Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N63() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N63Column), Me.dtBIL_088.Rich_N63Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N63Column), value, Me.dtBIL_088.Rich_N63Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N67() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N67Column), Me.dtBIL_088.Rich_N67Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N67Column), value, Me.dtBIL_088.Rich_N67Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N70() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N70Column), Me.dtBIL_088.Rich_N70Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N70Column), value, Me.dtBIL_088.Rich_N70Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N72() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N72Column), Me.dtBIL_088.Rich_N72Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N72Column), value, Me.dtBIL_088.Rich_N72Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N73() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N73Column), Me.dtBIL_088.Rich_N73Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N73Column), value, Me.dtBIL_088.Rich_N73Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Rich_N84 sits between N73 and N74. Search for a field by name rather than assuming it
        ''' follows numeric order in this file.
        ''' </summary>
        Public Property Rich_N84() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N84Column), Me.dtBIL_088.Rich_N84Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N84Column), value, Me.dtBIL_088.Rich_N84Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N74() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_N74Column), Me.dtBIL_088.Rich_N74Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_088.Rich_N74Column), value, Me.dtBIL_088.Rich_N74Column.ColumnName)
            End Set
        End Property

    End Class

End Class
