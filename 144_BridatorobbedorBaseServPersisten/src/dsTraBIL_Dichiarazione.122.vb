Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property RichC_N74() As String
            Get
                ' The indexer needs a column of this row's own table; a column from another table
                ' throws ArgumentException, and reading a deleted row's current value throws
                ' DeletedRowInaccessibleException.
                Dim rowValue As Object = Me(dtBIL_088.RichC_N74Column)
                ' The property returns what GetFieldString returns. Whatever it leaves in rowValue
                ' is what the next line stores.
                RichC_N74 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N74Column.ColumnName)
                ' This write-back runs on every read. Assigning through the DataRow indexer raises
                ' ColumnChanging and ColumnChanged, so handlers on this table also fire when code
                ' only reads the property.
                Me(dtBIL_088.RichC_N74Column) = rowValue
            End Get
            Set(ByVal Value As String)
                ' The current cell value is fetched first so that SetField sees it together with
                ' the new Value.
                Dim rowValue As Object = Me(dtBIL_088.RichC_N74Column)
                ' How a Nothing or empty Value ends up in the cell is decided by this helper, not
                ' by the property.
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N74Column.ColumnName)
                ' This line must stay after SetField. If it were moved earlier, it would store the
                ' unchanged value read above instead of the result of SetField.
                Me(dtBIL_088.RichC_N74Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. The getter also assigns RichC_N75 back, raising column-change
        ''' events.
        ''' </summary>
        Public Property RichC_N75() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N75Column)
                RichC_N75 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N75Column.ColumnName)
                Me(dtBIL_088.RichC_N75Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N75Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N75Column.ColumnName)
                Me(dtBIL_088.RichC_N75Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. Reading RichC_N68 also stores into the row.
        ''' </summary>
        Public Property RichC_N68() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N68Column)
                RichC_N68 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N68Column.ColumnName)
                Me(dtBIL_088.RichC_N68Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N68Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N68Column.ColumnName)
                Me(dtBIL_088.RichC_N68Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. Reading RichC_N81 also stores into the row.
        ''' </summary>
        Public Property RichC_N81() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N81Column)
                RichC_N81 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N81Column.ColumnName)
                Me(dtBIL_088.RichC_N81Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N81Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N81Column.ColumnName)
                Me(dtBIL_088.RichC_N81Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. Reading RichC_N82 also stores into the row.
        ''' </summary>
        Public Property RichC_N82() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N82Column)
                RichC_N82 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N82Column.ColumnName)
                Me(dtBIL_088.RichC_N82Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N82Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N82Column.ColumnName)
                Me(dtBIL_088.RichC_N82Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. Reading RichC_N87 also stores into the row.
        ''' </summary>
        Public Property RichC_N87() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N87Column)
                RichC_N87 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N87Column.ColumnName)
                Me(dtBIL_088.RichC_N87Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N87Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N87Column.ColumnName)
                Me(dtBIL_088.RichC_N87Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. Reading RichC_N88 also stores into the row.
        ''' </summary>
        Public Property RichC_N88() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N88Column)
                RichC_N88 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N88Column.ColumnName)
                Me(dtBIL_088.RichC_N88Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N88Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N88Column.ColumnName)
                Me(dtBIL_088.RichC_N88Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. Reading RichC_N89 also stores into the row.
        ''' </summary>
        Public Property RichC_N89() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N89Column)
                RichC_N89 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N89Column.ColumnName)
                Me(dtBIL_088.RichC_N89Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N89Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N89Column.ColumnName)
                Me(dtBIL_088.RichC_N89Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. Reading RichC_N91 also stores into the row.
        ''' </summary>
        Public Property RichC_N91() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N91Column)
                RichC_N91 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N91Column.ColumnName)
                Me(dtBIL_088.RichC_N91Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N91Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N91Column.ColumnName)
                Me(dtBIL_088.RichC_N91Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. Reading RichC_N59 also stores into the row.
        ''' </summary>
        Public Property RichC_N59() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N59Column)
                RichC_N59 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N59Column.ColumnName)
                Me(dtBIL_088.RichC_N59Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N59Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N59Column.ColumnName)
                Me(dtBIL_088.RichC_N59Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as RichC_N74. Reading RichC_N60 also stores into the row.
        ''' </summary>
        Public Property RichC_N60() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.RichC_N60Column)
                RichC_N60 = Me.GetFieldString(rowValue, dtBIL_088.RichC_N60Column.ColumnName)
                Me(dtBIL_088.RichC_N60Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.RichC_N60Column)
                Me.SetField(rowValue, Value, dtBIL_088.RichC_N60Column.ColumnName)
                Me(dtBIL_088.RichC_N60Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' The CompC properties use the same read, helper, write-back sequence as the RichC ones.
        ''' Each getter assigns bridator column back and raises the column-change events.
        ''' </summary>
        Public Property CompC_N01() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N01Column)
                CompC_N01 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N01Column.ColumnName)
                Me(dtBIL_088.CompC_N01Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N01Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N01Column.ColumnName)
                Me(dtBIL_088.CompC_N01Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N02 also stores into the row.
        ''' </summary>
        Public Property CompC_N02() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N02Column)
                CompC_N02 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N02Column.ColumnName)
                Me(dtBIL_088.CompC_N02Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N02Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N02Column.ColumnName)
                Me(dtBIL_088.CompC_N02Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N03 also stores into the row.
        ''' </summary>
        Public Property CompC_N03() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N03Column)
                CompC_N03 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N03Column.ColumnName)
                Me(dtBIL_088.CompC_N03Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N03Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N03Column.ColumnName)
                Me(dtBIL_088.CompC_N03Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N04 also stores into the row.
        ''' </summary>
        Public Property CompC_N04() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N04Column)
                CompC_N04 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N04Column.ColumnName)
                Me(dtBIL_088.CompC_N04Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N04Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N04Column.ColumnName)
                Me(dtBIL_088.CompC_N04Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N06 also stores into the row. It is declared before CompC_N05, and nothing
        ''' in this class depends on declaration order.
        ''' </summary>
        Public Property CompC_N06() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N06Column)
                CompC_N06 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N06Column.ColumnName)
                Me(dtBIL_088.CompC_N06Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N06Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N06Column.ColumnName)
                Me(dtBIL_088.CompC_N06Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N05 also stores into the row.
        ''' </summary>
        Public Property CompC_N05() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N05Column)
                CompC_N05 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N05Column.ColumnName)
                Me(dtBIL_088.CompC_N05Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N05Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N05Column.ColumnName)
                Me(dtBIL_088.CompC_N05Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N07 also stores into the row.
        ''' </summary>
        Public Property CompC_N07() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N07Column)
                CompC_N07 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N07Column.ColumnName)
                Me(dtBIL_088.CompC_N07Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N07Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N07Column.ColumnName)
                Me(dtBIL_088.CompC_N07Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N08 also stores into the row.
        ''' </summary>
        Public Property CompC_N08() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N08Column)
                CompC_N08 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N08Column.ColumnName)
                Me(dtBIL_088.CompC_N08Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N08Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N08Column.ColumnName)
                Me(dtBIL_088.CompC_N08Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N09 also stores into the row.
        ''' </summary>
        Public Property CompC_N09() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N09Column)
                CompC_N09 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N09Column.ColumnName)
                Me(dtBIL_088.CompC_N09Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N09Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N09Column.ColumnName)
                Me(dtBIL_088.CompC_N09Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N10 also stores into the row.
        ''' </summary>
        Public Property CompC_N10() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N10Column)
                CompC_N10 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N10Column.ColumnName)
                Me(dtBIL_088.CompC_N10Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N10Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N10Column.ColumnName)
                Me(dtBIL_088.CompC_N10Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N11 also stores into the row.
        ''' </summary>
        Public Property CompC_N11() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N11Column)
                CompC_N11 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N11Column.ColumnName)
                Me(dtBIL_088.CompC_N11Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N11Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N11Column.ColumnName)
                Me(dtBIL_088.CompC_N11Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N12 also stores into the row.
        ''' </summary>
        Public Property CompC_N12() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N12Column)
                CompC_N12 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N12Column.ColumnName)
                Me(dtBIL_088.CompC_N12Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N12Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N12Column.ColumnName)
                Me(dtBIL_088.CompC_N12Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N13 also stores into the row.
        ''' </summary>
        Public Property CompC_N13() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N13Column)
                CompC_N13 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N13Column.ColumnName)
                Me(dtBIL_088.CompC_N13Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N13Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N13Column.ColumnName)
                Me(dtBIL_088.CompC_N13Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N16 also stores into the row.
        ''' </summary>
        Public Property CompC_N16() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N16Column)
                CompC_N16 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N16Column.ColumnName)
                Me(dtBIL_088.CompC_N16Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N16Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N16Column.ColumnName)
                Me(dtBIL_088.CompC_N16Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N18 also stores into the row.
        ''' </summary>
        Public Property CompC_N18() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N18Column)
                CompC_N18 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N18Column.ColumnName)
                Me(dtBIL_088.CompC_N18Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N18Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N18Column.ColumnName)
                Me(dtBIL_088.CompC_N18Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N85 also stores into the row. Bridator position among the lower numbers does
        ''' not affect how this class behaves.
        ''' </summary>
        Public Property CompC_N85() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N85Column)
                CompC_N85 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N85Column.ColumnName)
                Me(dtBIL_088.CompC_N85Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N85Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N85Column.ColumnName)
                Me(dtBIL_088.CompC_N85Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N20 also stores into the row.
        ''' </summary>
        Public Property CompC_N20() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N20Column)
                CompC_N20 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N20Column.ColumnName)
                Me(dtBIL_088.CompC_N20Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N20Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N20Column.ColumnName)
                Me(dtBIL_088.CompC_N20Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N21 also stores into the row.
        ''' </summary>
        Public Property CompC_N21() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N21Column)
                CompC_N21 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N21Column.ColumnName)
                Me(dtBIL_088.CompC_N21Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N21Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N21Column.ColumnName)
                Me(dtBIL_088.CompC_N21Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N22 also stores into the row.
        ''' </summary>
        Public Property CompC_N22() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N22Column)
                CompC_N22 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N22Column.ColumnName)
                Me(dtBIL_088.CompC_N22Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N22Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N22Column.ColumnName)
                Me(dtBIL_088.CompC_N22Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N23 also stores into the row.
        ''' </summary>
        Public Property CompC_N23() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N23Column)
                CompC_N23 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N23Column.ColumnName)
                Me(dtBIL_088.CompC_N23Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N23Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N23Column.ColumnName)
                Me(dtBIL_088.CompC_N23Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N25 also stores into the row.
        ''' </summary>
        Public Property CompC_N25() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N25Column)
                CompC_N25 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N25Column.ColumnName)
                Me(dtBIL_088.CompC_N25Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N25Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N25Column.ColumnName)
                Me(dtBIL_088.CompC_N25Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N26 also stores into the row.
        ''' </summary>
        Public Property CompC_N26() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N26Column)
                CompC_N26 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N26Column.ColumnName)
                Me(dtBIL_088.CompC_N26Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N26Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N26Column.ColumnName)
                Me(dtBIL_088.CompC_N26Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N27 also stores into the row.
        ''' </summary>
        Public Property CompC_N27() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N27Column)
                CompC_N27 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N27Column.ColumnName)
                Me(dtBIL_088.CompC_N27Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N27Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N27Column.ColumnName)
                Me(dtBIL_088.CompC_N27Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N90 also stores into the row. Bridator position before CompC_N28 does not
        ''' affect how this class behaves.
        ''' </summary>
        Public Property CompC_N90() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N90Column)
                CompC_N90 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N90Column.ColumnName)
                Me(dtBIL_088.CompC_N90Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N90Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N90Column.ColumnName)
                Me(dtBIL_088.CompC_N90Column) = rowValue
            End Set
        End Property

        ''' <summary>
        ''' Reading CompC_N28 also stores into the row.
        ''' </summary>
        Public Property CompC_N28() As String
            Get
                Dim rowValue As Object = Me(dtBIL_088.CompC_N28Column)
                CompC_N28 = Me.GetFieldString(rowValue, dtBIL_088.CompC_N28Column.ColumnName)
                Me(dtBIL_088.CompC_N28Column) = rowValue
            End Get
            Set(ByVal Value As String)
                Dim rowValue As Object = Me(dtBIL_088.CompC_N28Column)
                Me.SetField(rowValue, Value, dtBIL_088.CompC_N28Column.ColumnName)
                Me(dtBIL_088.CompC_N28Column) = rowValue
            End Set
        End Property

    End Class

End Class
