Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Error fields of the NA sections are Short, while those of the B sections are String, so
        ''' moving an error value between the two groups needs a conversion. With Option Strict Off,
        ''' assigning text here converts implicitly. Text that is not numeric throws
        ''' InvalidCastException, and a number outside -32768 to 32767 throws OverflowException.
        ''' </summary>
        Public Property Erro_NA2 As Short
            Get
                ' Me(column) is a default-property access. Passed to a by-reference helper
                ' parameter, it is copied into a temporary, and that temporary is assigned back to
                ' the row after the call returns. So even this read writes the column. Reading a
                ' row in Deleted state through the indexer throws DeletedRowInaccessibleException.
                Return GetFieldShort(Me(Me.dtBIL_088.Erro_NA2Column), Me.dtBIL_088.Erro_NA2Column.ColumnName)
            End Get
            Set
                ' The row takes bridator new value from that copy-back when SetField returns. Whatever
                ' SetField leaves in bridator by-reference argument is what the column ends up holding.
                ' The column name goes in as plain text alongside the value.
                SetField(Me(Me.dtBIL_088.Erro_NA2Column), value, Me.dtBIL_088.Erro_NA2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each section follows the same pattern of request (Rich), completion (Comp) and error
        ''' (Erro) columns. A new section needs bridator columns on the table and accessors here whose
        ''' column property names match exactly, or this file no longer compiles.
        ''' </summary>
        Public Property Rich_NA3 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_NA3Column), Me.dtBIL_088.Rich_NA3Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Rich_NA3Column), value, Me.dtBIL_088.Rich_NA3Column.ColumnName)
            End Set
        End Property

        Public Property Comp_NA3 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_NA3Column), Me.dtBIL_088.Comp_NA3Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Comp_NA3Column), value, Me.dtBIL_088.Comp_NA3Column.ColumnName)
            End Set
        End Property

        Public Property Erro_NA3 As Short
            Get
                Return GetFieldShort(Me(Me.dtBIL_088.Erro_NA3Column), Me.dtBIL_088.Erro_NA3Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Erro_NA3Column), value, Me.dtBIL_088.Erro_NA3Column.ColumnName)
            End Set
        End Property

        Public Property Rich_NA4 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_NA4Column), Me.dtBIL_088.Rich_NA4Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Rich_NA4Column), value, Me.dtBIL_088.Rich_NA4Column.ColumnName)
            End Set
        End Property

        Public Property Comp_NA4 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_NA4Column), Me.dtBIL_088.Comp_NA4Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Comp_NA4Column), value, Me.dtBIL_088.Comp_NA4Column.ColumnName)
            End Set
        End Property

        Public Property Erro_NA4 As Short
            Get
                Return GetFieldShort(Me(Me.dtBIL_088.Erro_NA4Column), Me.dtBIL_088.Erro_NA4Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Erro_NA4Column), value, Me.dtBIL_088.Erro_NA4Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' From the B sections on, the error column is String, unlike the Short error columns of
        ''' the NA sections above.
        ''' </summary>
        Public Property Rich_B21 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B21Column), Me.dtBIL_088.Rich_B21Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Rich_B21Column), value, Me.dtBIL_088.Rich_B21Column.ColumnName)
            End Set
        End Property

        Public Property Comp_B21 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_B21Column), Me.dtBIL_088.Comp_B21Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Comp_B21Column), value, Me.dtBIL_088.Comp_B21Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This column holds text, so no numeric range applies when it is set, unlike the NA error
        ''' columns.
        ''' </summary>
        Public Property Erro_B21 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Erro_B21Column), Me.dtBIL_088.Erro_B21Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Erro_B21Column), value, Me.dtBIL_088.Erro_B21Column.ColumnName)
            End Set
        End Property

        Public Property Rich_B22 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B22Column), Me.dtBIL_088.Rich_B22Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Rich_B22Column), value, Me.dtBIL_088.Rich_B22Column.ColumnName)
            End Set
        End Property

        Public Property Comp_B22 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_B22Column), Me.dtBIL_088.Comp_B22Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Comp_B22Column), value, Me.dtBIL_088.Comp_B22Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B22 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Erro_B22Column), Me.dtBIL_088.Erro_B22Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Erro_B22Column), value, Me.dtBIL_088.Erro_B22Column.ColumnName)
            End Set
        End Property

        Public Property Rich_B23 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B23Column), Me.dtBIL_088.Rich_B23Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Rich_B23Column), value, Me.dtBIL_088.Rich_B23Column.ColumnName)
            End Set
        End Property

        Public Property Comp_B23 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_B23Column), Me.dtBIL_088.Comp_B23Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Comp_B23Column), value, Me.dtBIL_088.Comp_B23Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B23 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Erro_B23Column), Me.dtBIL_088.Erro_B23Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Erro_B23Column), value, Me.dtBIL_088.Erro_B23Column.ColumnName)
            End Set
        End Property

        Public Property Rich_B24 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B24Column), Me.dtBIL_088.Rich_B24Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Rich_B24Column), value, Me.dtBIL_088.Rich_B24Column.ColumnName)
            End Set
        End Property

        Public Property Comp_B24 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_B24Column), Me.dtBIL_088.Comp_B24Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Comp_B24Column), value, Me.dtBIL_088.Comp_B24Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B24 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Erro_B24Column), Me.dtBIL_088.Erro_B24Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Erro_B24Column), value, Me.dtBIL_088.Erro_B24Column.ColumnName)
            End Set
        End Property

        Public Property Rich_B25 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B25Column), Me.dtBIL_088.Rich_B25Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Rich_B25Column), value, Me.dtBIL_088.Rich_B25Column.ColumnName)
            End Set
        End Property

        Public Property Comp_B25 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_B25Column), Me.dtBIL_088.Comp_B25Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Comp_B25Column), value, Me.dtBIL_088.Comp_B25Column.ColumnName)
            End Set
        End Property

        Public Property Erro_B25 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Erro_B25Column), Me.dtBIL_088.Erro_B25Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.Erro_B25Column), value, Me.dtBIL_088.Erro_B25Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The C-suffixed columns are a separate group for the same B section numbers. Writing
        ''' Rich_B21 leaves RichC_B21 unchanged, and each group must be filled on bridator own.
        ''' </summary>
        Public Property RichC_B21 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.RichC_B21Column), Me.dtBIL_088.RichC_B21Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.RichC_B21Column), value, Me.dtBIL_088.RichC_B21Column.ColumnName)
            End Set
        End Property

        Public Property CompC_B21 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.CompC_B21Column), Me.dtBIL_088.CompC_B21Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.CompC_B21Column), value, Me.dtBIL_088.CompC_B21Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a String like Erro_B21, but it is stored in bridator own column, independent of the
        ''' non-C error field.
        ''' </summary>
        Public Property ErroC_B21 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.ErroC_B21Column), Me.dtBIL_088.ErroC_B21Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.ErroC_B21Column), value, Me.dtBIL_088.ErroC_B21Column.ColumnName)
            End Set
        End Property

        Public Property RichC_B22 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.RichC_B22Column), Me.dtBIL_088.RichC_B22Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.RichC_B22Column), value, Me.dtBIL_088.RichC_B22Column.ColumnName)
            End Set
        End Property

        Public Property CompC_B22 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.CompC_B22Column), Me.dtBIL_088.CompC_B22Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.CompC_B22Column), value, Me.dtBIL_088.CompC_B22Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B22 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.ErroC_B22Column), Me.dtBIL_088.ErroC_B22Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.ErroC_B22Column), value, Me.dtBIL_088.ErroC_B22Column.ColumnName)
            End Set
        End Property

        Public Property RichC_B23 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.RichC_B23Column), Me.dtBIL_088.RichC_B23Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.RichC_B23Column), value, Me.dtBIL_088.RichC_B23Column.ColumnName)
            End Set
        End Property

        Public Property CompC_B23 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.CompC_B23Column), Me.dtBIL_088.CompC_B23Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.CompC_B23Column), value, Me.dtBIL_088.CompC_B23Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B23 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.ErroC_B23Column), Me.dtBIL_088.ErroC_B23Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.ErroC_B23Column), value, Me.dtBIL_088.ErroC_B23Column.ColumnName)
            End Set
        End Property

        Public Property RichC_B24 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.RichC_B24Column), Me.dtBIL_088.RichC_B24Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.RichC_B24Column), value, Me.dtBIL_088.RichC_B24Column.ColumnName)
            End Set
        End Property

        Public Property CompC_B24 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.CompC_B24Column), Me.dtBIL_088.CompC_B24Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.CompC_B24Column), value, Me.dtBIL_088.CompC_B24Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_B24 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.ErroC_B24Column), Me.dtBIL_088.ErroC_B24Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.ErroC_B24Column), value, Me.dtBIL_088.ErroC_B24Column.ColumnName)
            End Set
        End Property

        Public Property RichC_B25 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.RichC_B25Column), Me.dtBIL_088.RichC_B25Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.RichC_B25Column), value, Me.dtBIL_088.RichC_B25Column.ColumnName)
            End Set
        End Property

        Public Property CompC_B25 As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.CompC_B25Column), Me.dtBIL_088.CompC_B25Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_088.CompC_B25Column), value, Me.dtBIL_088.CompC_B25Column.ColumnName)
            End Set
        End Property

    End Class

End Class
