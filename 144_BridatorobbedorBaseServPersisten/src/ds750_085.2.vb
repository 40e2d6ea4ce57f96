Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_085
    Inherits DataSetBase

    Partial Public Class _750_085DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        '------------------------------------------------------------------------------
        '   COLONNE STATICHE
        '------------------------------------------------------------------------------
        Public ReadOnly Property V34c1Column() As DataColumn
            Get
                ' Each column property returns this table instance's own column object. On a copy
                ' made with Clone they are valid only after InitVars has run there.
                Return dcV34c1
            End Get
        End Property

        Public ReadOnly Property V34c2Column() As DataColumn
            Get
                Return dcV34c2
            End Get
        End Property

        Public ReadOnly Property V34c3Column() As DataColumn
            Get
                Return dcV34c3
            End Get
        End Property

        Public ReadOnly Property V35c2Column() As DataColumn
            Get
                Return dcV35c2
            End Get
        End Property

        Public ReadOnly Property V35c3Column() As DataColumn
            Get
                Return dcV35c3
            End Get
        End Property

        Public ReadOnly Property V36c1Column() As DataColumn
            Get
                Return dcV36c1
            End Get
        End Property

        Public ReadOnly Property V36c2Column() As DataColumn
            Get
                Return dcV36c2
            End Get
        End Property

        Public ReadOnly Property V36c3Column() As DataColumn
            Get
                Return dcV36c3
            End Get
        End Property

        Public ReadOnly Property V37c1Column() As DataColumn
            Get
                Return dcV37c1
            End Get
        End Property

        Public ReadOnly Property V37c2Column() As DataColumn
            Get
                Return dcV37c2
            End Get
        End Property

        Public ReadOnly Property V37c3Column() As DataColumn
            Get
                Return dcV37c3
            End Get
        End Property

        Public ReadOnly Property V38c1Column() As DataColumn
            Get
                Return dcV38c1
            End Get
        End Property

        Public ReadOnly Property V38c2Column() As DataColumn
            Get
                Return dcV38c2
            End Get
        End Property

        Public ReadOnly Property V38c3Column() As DataColumn
            Get
                Return dcV38c3
            End Get
        End Property

        Public ReadOnly Property V39c1Column() As DataColumn
            Get
                Return dcV39c1
            End Get
        End Property

        Public ReadOnly Property V39c2Column() As DataColumn
            Get
                Return dcV39c2
            End Get
        End Property

        Public ReadOnly Property V39c3Column() As DataColumn
            Get
                Return dcV39c3
            End Get
        End Property

        Public ReadOnly Property V40Column() As DataColumn
            Get
                Return dcV40
            End Get
        End Property

        Public ReadOnly Property V41Column() As DataColumn
            Get
                Return dcV41
            End Get
        End Property

        Public ReadOnly Property V42Column() As DataColumn
            Get
                Return dcV42
            End Get
        End Property


        Public ReadOnly Property V43Column() As DataColumn
            Get
                Return dcV43
            End Get
        End Property


        Public ReadOnly Property V44Column() As DataColumn
            Get
                Return dcV44
            End Get
        End Property

        Public ReadOnly Property V45Column() As DataColumn
            Get
                Return dcV45
            End Get
        End Property


        Public ReadOnly Property V46c1Column() As DataColumn
            Get
                Return dcV46c1
            End Get
        End Property

        Public ReadOnly Property V46c2Column() As DataColumn
            Get
                Return dcV46c2
            End Get
        End Property

        Public ReadOnly Property V47c1Column() As DataColumn
            Get
                Return dcV47c1
            End Get
        End Property

        Public ReadOnly Property V47c2Column() As DataColumn
            Get
                Return dcV47c2
            End Get
        End Property

        Public ReadOnly Property V48c1Column() As DataColumn
            Get
                Return dcV48c1
            End Get
        End Property

        Public ReadOnly Property V48c2Column() As DataColumn
            Get
                Return dcV48c2
            End Get
        End Property

        Public ReadOnly Property V49c1Column() As DataColumn
            Get
                Return dcV49c1
            End Get
        End Property

        Public ReadOnly Property V49c2Column() As DataColumn
            Get
                Return dcV49c2
            End Get
        End Property

        Public ReadOnly Property V50c1Column() As DataColumn
            Get
                Return dcV50c1
            End Get
        End Property

        Public ReadOnly Property V50c2Column() As DataColumn
            Get
                Return dcV50c2
            End Get
        End Property

        Public ReadOnly Property V51c1Column() As DataColumn
            Get
                Return dcV51c1
            End Get
        End Property

        Public ReadOnly Property V51c2Column() As DataColumn
            Get
                Return dcV51c2
            End Get
        End Property

        Public ReadOnly Property V51c3Column() As DataColumn
            Get
                Return dcV51c3
            End Get
        End Property

        Public ReadOnly Property V51c4Column() As DataColumn
            Get
                Return dcV51c4
            End Get
        End Property

        Public ReadOnly Property V51c5Column() As DataColumn
            Get
                Return dcV51c5
            End Get
        End Property

        Public ReadOnly Property V51c6Column() As DataColumn
            Get
                Return dcV51c6
            End Get
        End Property

        Public ReadOnly Property V51c1_2Column() As DataColumn
            Get
                Return dcV51c1_2
            End Get
        End Property


        Public ReadOnly Property V51c2_2Column() As DataColumn
            Get
                Return dcV51c2_2
            End Get
        End Property


        Public ReadOnly Property V51c3_2Column() As DataColumn
            Get
                Return dcV51c3_2
            End Get
        End Property


        Public ReadOnly Property V51c4_2Column() As DataColumn
            Get
                Return dcV51c4_2
            End Get
        End Property


        Public ReadOnly Property V51c5_2Column() As DataColumn
            Get
                Return dcV51c5_2
            End Get
        End Property


        Public ReadOnly Property V51c6_2Column() As DataColumn
            Get
                Return dcV51c6_2
            End Get
        End Property

        Public ReadOnly Property V52c1Column() As DataColumn
            Get
                Return dcV52c1
            End Get
        End Property

        Public ReadOnly Property V52c2Column() As DataColumn
            Get
                Return dcV52c2
            End Get
        End Property

        Public ReadOnly Property V52c3Column() As DataColumn
            Get
                Return dcV52c3
            End Get
        End Property

        Public ReadOnly Property V52c4Column() As DataColumn
            Get
                Return dcV52c4
            End Get
        End Property

        Public ReadOnly Property V52c5Column() As DataColumn
            Get
                Return dcV52c5
            End Get
        End Property

        Public ReadOnly Property V52c6Column() As DataColumn
            Get
                Return dcV52c6
            End Get
        End Property

        Public ReadOnly Property V52c1_2Column() As DataColumn
            Get
                Return dcV52c1_2
            End Get
        End Property


        Public ReadOnly Property V52c2_2Column() As DataColumn
            Get
                Return dcV52c2_2
            End Get
        End Property


        Public ReadOnly Property V52c3_2Column() As DataColumn
            Get
                Return dcV52c3_2
            End Get
        End Property


        Public ReadOnly Property V52c4_2Column() As DataColumn
            Get
                Return dcV52c4_2
            End Get
        End Property


        Public ReadOnly Property V52c5_2Column() As DataColumn
            Get
                Return dcV52c5_2
            End Get
        End Property


        Public ReadOnly Property V52c6_2Column() As DataColumn
            Get
                Return dcV52c6_2
            End Get
        End Property

        Public ReadOnly Property V53c1Column() As DataColumn
            Get
                Return dcV53c1
            End Get
        End Property

        Public ReadOnly Property V53c2Column() As DataColumn
            Get
                Return dcV53c2
            End Get
        End Property


        Public ReadOnly Property V54_CodFisColumn() As DataColumn
            Get
                Return dcV54_CodFis
            End Get
        End Property


        Public ReadOnly Property V54_DenomColumn() As DataColumn
            Get
                Return dcV54_Denom
            End Get
        End Property


        Public ReadOnly Property V55_CodifColumn() As DataColumn
            Get
                Return dcV55_Codif
            End Get
        End Property


        Public ReadOnly Property V55_DescrColumn() As DataColumn
            Get
                Return dcV55_Descr
            End Get
        End Property


        Public ReadOnly Property V55_ModColumn() As DataColumn
            Get
                Return dcV55_Mod
            End Get
        End Property


        Public ReadOnly Property V55_AnnoColumn() As DataColumn
            Get
                Return dcV55_Anno
            End Get
        End Property


        Public ReadOnly Property V55_DataColumn() As DataColumn
            Get
                Return dcV55_Data
            End Get
        End Property

        Public ReadOnly Property V56Column() As DataColumn

            Get
                Return dcV56

            End Get

        End Property

        Public ReadOnly Property ProvenienzaColumn() As DataColumn
            Get
                Return dcProvenienza
            End Get
        End Property

        Public ReadOnly Property ProCodFisColumn() As DataColumn
            Get
                Return dcProCodFis
            End Get
        End Property


        Public ReadOnly Property ProStatoColumn() As DataColumn
            Get
                Return dcProStato
            End Get
        End Property

        Public ReadOnly Property V22Column() As DataColumn
            Get
                Return dcV22
            End Get
        End Property


        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                ' Same value as Rows.Count. Rows added with Rows.Add are counted too, not only
                ' those added through Add_750_085Row.
                Return Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_085Row
            Get
                ' The index is zero-based and must be below Count, or the row collection throws.
                ' The cast cannot fail because every row comes from NewRowFromBuilder.
                Return DirectCast(Rows(index), _750_085Row)
            End Get
        End Property

        Public Overloads Overrides Function Clone() As DataTable
            Dim t As _750_085DataTable = DirectCast(MyBase.Clone(), _750_085DataTable)
            ' DataTable.Clone copies the schema into a new instance, but it does not copy this
            ' class's own column fields. InitVars runs on the copy so that bridator column properties
            ' belong to the new table rather than being unset.
            t.InitVars()
            Return t
        End Function

        Public Function New_750_085Row() As _750_085Row
            ' The new row is detached: it is not counted or found until Add_750_085Row is called.
            Return DirectCast(NewRow(), _750_085Row)
        End Function

        Public Sub Remove_750_085Row(ByVal row As _750_085Row)
            ' Rows.Remove takes the row out of the table entirely. Unlike calling Delete on the
            ' row, it leaves no row in the Deleted state for a later update to act on.
            Rows.Remove(row)
        End Sub


        Public Sub Add_750_085Row(ByVal row As _750_085Row)
            ' The row must come from New_750_085Row on this table and must not be attached yet. A
            ' row whose key duplicates an existing one is rejected with a constraint exception.
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The enumerator yields the rows as Object. Each one is a _750_085Row, so a typed For Each
        ''' over this table casts safely.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Every row this table creates, whether through NewRow or while loading data, is built
        ''' here as a _750_085Row. The DirectCast calls in Item and New_750_085Row depend on this.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_085Row(builder)
        End Function

        ''' <summary>
        ''' Tells the DataTable which row type it holds, so that typed arrays of rows are created as
        ''' _750_085Row.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_085Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_085Row

            ' Rows.Find needs a primary key of exactly these four columns, in this order. If no
            ' primary key is set it throws MissingPrimaryKeyException. When no row matches it
            ' returns Nothing, and the cast passes Nothing through.
            Return DirectCast(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_085Row)
        End Function

    End Class


    ''' <summary>
    '''Represents strongly named DataRow class.
    ''' </summary>
    <DebuggerStepThrough()> _
    Partial Public Class _750_085Row
        Inherits DataRowBase

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The typed table is cached once so each accessor can reach bridator columns without
            ' casting Table again. The constructor is Friend, so rows are only created by the
            ' table through NewRowFromBuilder.
            dt750_085 = DirectCast(Table, _750_085DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' Me(column) passes the current stored value together with the column name to the
                ' base class helper, and every accessor in this row follows the same pattern.
                Return GetFieldString(Me(dt750_085.FLAGColumn), dt750_085.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.FLAGColumn), value, dt750_085.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return GetFieldString(Me(dt750_085.DatVarColumn), dt750_085.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.DatVarColumn), value, dt750_085.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return GetFieldString(Me(dt750_085.OraVarColumn), dt750_085.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.OraVarColumn), value, dt750_085.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return GetFieldString(Me(dt750_085.FlagEditColumn), dt750_085.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.FlagEditColumn), value, dt750_085.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(Me(dt750_085.ChiavePadreColumn), dt750_085.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.ChiavePadreColumn), value, dt750_085.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me(dt750_085.ChiaveCustomColumn), dt750_085.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.ChiaveCustomColumn), value, dt750_085.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property Calcolo() As Short
            Get
                Return GetFieldShort(Me(dt750_085.CalcoloColumn), dt750_085.CalcoloColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The check is a substring test on the text "0|1", not a list lookup.
                ' Short.ToString only ever yields digits and an optional minus sign, and no two
                ' digits sit next to each other in the pattern. So only a single digit that
                ' appears in it can match: 0 and 1 pass, while 10 or -1 fail.
                If Not "0|1".Contains(value.ToString) Then
                    ' A rejected value only shows a modal message box and then returns. No
                    ' exception is raised and the column keeps whatever it held before, so the
                    ' caller cannot tell the write was dropped.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_085", value.ToString))
                Else
                    SetField(Me(dt750_085.CalcoloColumn), value, dt750_085.CalcoloColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property V10_Utilizzo() As Short
            Get
                Return GetFieldShort(Me(dt750_085.V10_UtilizzoColumn), dt750_085.V10_UtilizzoColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Same substring test as Calcolo, against "0|1|2": only 0, 1 and 2 are stored. A
                ' value such as 12 fails because no two digits are adjacent in the pattern.
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V10_Utilizzo della tabella 750_085", value.ToString))
                Else
                    SetField(Me(dt750_085.V10_UtilizzoColumn), value, dt750_085.V10_UtilizzoColumn.ColumnName)
                End If
            End Set
        End Property


        Public Property V10_CodFis() As String
            Get
                Return GetFieldString(Me(dt750_085.V10_CodFisColumn), dt750_085.V10_CodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V10_CodFisColumn), value, dt750_085.V10_CodFisColumn.ColumnName)
            End Set
        End Property


        Public Property V10_Denom() As String
            Get
                Return GetFieldString(Me(dt750_085.V10_DenomColumn), dt750_085.V10_DenomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V10_DenomColumn), value, dt750_085.V10_DenomColumn.ColumnName)
            End Set
        End Property

        Public Property V12_Codif() As String
            Get
                Return GetFieldString(Me(dt750_085.V12_CodifColumn), dt750_085.V12_CodifColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V12_CodifColumn), value, dt750_085.V12_CodifColumn.ColumnName)
            End Set
        End Property


        Public Property V12_Descr() As String
            Get
                Return GetFieldString(Me(dt750_085.V12_DescrColumn), dt750_085.V12_DescrColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V12_DescrColumn), value, dt750_085.V12_DescrColumn.ColumnName)
            End Set
        End Property


        Public Property V12_Mod() As String
            Get
                Return GetFieldString(Me(dt750_085.V12_ModColumn), dt750_085.V12_ModColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V12_ModColumn), value, dt750_085.V12_ModColumn.ColumnName)
            End Set
        End Property


        Public Property V12_Anno() As String
            Get
                Return GetFieldString(Me(dt750_085.V12_AnnoColumn), dt750_085.V12_AnnoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The year is held as text, and this setter applies no format or range check.
                SetField(Me(dt750_085.V12_AnnoColumn), value, dt750_085.V12_AnnoColumn.ColumnName)
            End Set
        End Property

        Public Property V13_TipoOp() As Short
            Get
                Return GetFieldShort(Me(dt750_085.V13_TipoOpColumn), dt750_085.V13_TipoOpColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Only 0, 1 or 2 are stored. Any other value shows the message below and leaves
                ' the column unchanged.
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V13_TipoOp della tabella 750_085", value.ToString))
                Else
                    SetField(Me(dt750_085.V13_TipoOpColumn), value, dt750_085.V13_TipoOpColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property V13_NumSogg() As Short
            Get
                Return GetFieldShort(Me(dt750_085.V13_NumSoggColumn), dt750_085.V13_NumSoggColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Unlike the coded columns, any Short value is stored here with no allowed-value
                ' check.
                SetField(Me(dt750_085.V13_NumSoggColumn), value, dt750_085.V13_NumSoggColumn.ColumnName)
            End Set
        End Property


        Public Property V13_Data() As String
            Get
                Return GetFieldString(Me(dt750_085.V13_DataColumn), dt750_085.V13_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The date is held as text, and this setter applies no format check before storing
                ' it.
                SetField(Me(dt750_085.V13_DataColumn), value, dt750_085.V13_DataColumn.ColumnName)
            End Set
        End Property

        Public Property V14() As Decimal

            Get
                ' Always passes False for the negative flag; use V14(True) to read with the other
                ' setting.
                Return GetFieldDec(Me(dt750_085.V14Column), dt750_085.V14Column.ColumnName, False)

            End Get

            Set(ByVal value As Decimal)

                ' Any Decimal is stored as given, including negative values.
                SetField(Me(dt750_085.V14Column), value, dt750_085.V14Column.ColumnName)

            End Set

        End Property


        ''' <summary>
        ''' Reads the same column as the parameterless V14, but passes the caller's flag to
        ''' GetFieldDec instead of False. It is read-only, so values are written through the
        ''' parameterless form.
        ''' </summary>
        Public ReadOnly Property V14(ByVal bolNegative As Boolean) As Decimal

            Get

                Return GetFieldDec(Me(dt750_085.V14Column), dt750_085.V14Column.ColumnName, bolNegative)

            End Get

        End Property


        Public Property V15() As Decimal

            Get
                Return GetFieldDec(Me(dt750_085.V15Column), dt750_085.V15Column.ColumnName, False)

            End Get
            Set(ByVal value As Decimal)

                SetField(Me(dt750_085.V15Column), value, dt750_085.V15Column.ColumnName)

            End Set
        End Property

        ''' <summary>
        ''' Same column as V15, read with the caller's flag in place of the fixed False. Writes go
        ''' through the parameterless V15.
        ''' </summary>
        Public ReadOnly Property V15(ByVal bolNegative As Boolean) As Decimal

            Get

                Return GetFieldDec(Me(dt750_085.V15Column), dt750_085.V15Column.ColumnName, bolNegative)

            End Get

        End Property

        Public Property V16_c1() As String
            Get
                Return GetFieldString(Me(dt750_085.V16_c1Column), dt750_085.V16_c1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V16_c1Column), value, dt750_085.V16_c1Column.ColumnName)
            End Set
        End Property


        Public Property V16_c2() As String
            Get
                Return GetFieldString(Me(dt750_085.V16_c2Column), dt750_085.V16_c2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V16_c2Column), value, dt750_085.V16_c2Column.ColumnName)
            End Set
        End Property


        Public Property V16_c3() As String
            Get
                Return GetFieldString(Me(dt750_085.V16_c3Column), dt750_085.V16_c3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V16_c3Column), value, dt750_085.V16_c3Column.ColumnName)
            End Set
        End Property

        Public Property V17_Partec() As Short
            Get
                Return GetFieldShort(Me(dt750_085.V17_PartecColumn), dt750_085.V17_PartecColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Only 0, 1 or 2 are stored. Any other value shows the message below and leaves
                ' the column unchanged.
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V17_Partec della tabella 750_085", value.ToString))
                Else
                    SetField(Me(dt750_085.V17_PartecColumn), value, dt750_085.V17_PartecColumn.ColumnName)
                End If
            End Set
        End Property


    End Class

End Class
