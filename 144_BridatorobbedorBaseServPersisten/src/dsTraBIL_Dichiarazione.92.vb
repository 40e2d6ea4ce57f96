Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_008DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Each column property returns the DataColumn held in bridator field. The fields are bound by
        ''' InitVars, which Clone also calls for copies, so these accessors always point at this
        ''' table's own columns.
        ''' </summary>
        Public ReadOnly Property DiffAntIRES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffAntIRES_C
            End Get
        End Property

        Public ReadOnly Property AccDiffIRES_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccDiffIRES_P
            End Get
        End Property

        Public ReadOnly Property AccDiffIRES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccDiffIRES_C
            End Get
        End Property

        Public ReadOnly Property RivDiffIRES_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivDiffIRES_P
            End Get
        End Property

        Public ReadOnly Property RivDiffIRES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivDiffIRES_C
            End Get
        End Property

        Public ReadOnly Property EccDiffIRES_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccDiffIRES_P
            End Get
        End Property

        Public ReadOnly Property EccDiffIRES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccDiffIRES_C
            End Get
        End Property

        Public ReadOnly Property EccRivDiffIRES_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivDiffIRES_P
            End Get
        End Property

        Public ReadOnly Property EccRivDiffIRES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivDiffIRES_C
            End Get
        End Property

        Public ReadOnly Property DiffIRESPrec_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffIRESPrec_P
            End Get
        End Property

        Public ReadOnly Property DiffIRESPrec_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffIRESPrec_C
            End Get
        End Property

        Public ReadOnly Property AccAntIRES_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccAntIRES_P
            End Get
        End Property

        Public ReadOnly Property AccAntIRES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccAntIRES_C
            End Get
        End Property

        Public ReadOnly Property RivAntIRES_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivAntIRES_P
            End Get
        End Property

        Public ReadOnly Property RivAntIRES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivAntIRES_C
            End Get
        End Property

        Public ReadOnly Property EccAntIRES_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccAntIRES_P
            End Get
        End Property

        Public ReadOnly Property EccAntIRES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccAntIRES_C
            End Get
        End Property

        Public ReadOnly Property EccRivAntIRES_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivAntIRES_P
            End Get
        End Property

        Public ReadOnly Property EccRivAntIRES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivAntIRES_C
            End Get
        End Property

        Public ReadOnly Property AntIRESPrec_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAntIRESPrec_P
            End Get
        End Property

        Public ReadOnly Property AntIRESPrec_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAntIRESPrec_C
            End Get
        End Property

        Public ReadOnly Property DiffAntIRAP_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffAntIRAP_P
            End Get
        End Property

        Public ReadOnly Property DiffAntIRAP_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffAntIRAP_C
            End Get
        End Property

        Public ReadOnly Property AccDiffIRAP_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccDiffIRAP_P
            End Get
        End Property

        Public ReadOnly Property AccDiffIRAP_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccDiffIRAP_C
            End Get
        End Property

        Public ReadOnly Property RivDiffIRAP_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivDiffIRAP_P
            End Get
        End Property

        Public ReadOnly Property RivDiffIRAP_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivDiffIRAP_C
            End Get
        End Property

        Public ReadOnly Property EccDiffIRAP_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccDiffIRAP_P
            End Get
        End Property

        Public ReadOnly Property EccDiffIRAP_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccDiffIRAP_C
            End Get
        End Property

        Public ReadOnly Property EccRivDiffIRAP_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivDiffIRAP_P
            End Get
        End Property

        Public ReadOnly Property EccRivDiffIRAP_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivDiffIRAP_C
            End Get
        End Property

        Public ReadOnly Property DiffIRAPPrec_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffIRAPPrec_P
            End Get
        End Property

        Public ReadOnly Property DiffIRAPPrec_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffIRAPPrec_C
            End Get
        End Property

        Public ReadOnly Property AccAntIRAP_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccAntIRAP_P
            End Get
        End Property

        Public ReadOnly Property AccAntIRAP_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccAntIRAP_C
            End Get
        End Property

        Public ReadOnly Property RivAntIRAP_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivAntIRAP_P
            End Get
        End Property

        Public ReadOnly Property RivAntIRAP_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivAntIRAP_C
            End Get
        End Property

        Public ReadOnly Property EccAntIRAP_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccAntIRAP_P
            End Get
        End Property

        Public ReadOnly Property EccAntIRAP_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccAntIRAP_C
            End Get
        End Property

        Public ReadOnly Property EccRivAntIRAP_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivAntIRAP_P
            End Get
        End Property

        Public ReadOnly Property EccRivAntIRAP_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivAntIRAP_C
            End Get
        End Property

        Public ReadOnly Property AntIRAPPrec_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAntIRAPPrec_P
            End Get
        End Property

        Public ReadOnly Property AntIRAPPrec_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAntIRAPPrec_C
            End Get
        End Property

        Public ReadOnly Property E203DiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE203Diff
            End Get
        End Property

        Public ReadOnly Property E203AntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE203Ant
            End Get
        End Property

        Public ReadOnly Property IncTabCommValoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncTabCommValore
            End Get
        End Property

        Public ReadOnly Property A1VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcA1Var
            End Get
        End Property

        Public ReadOnly Property A2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcA2Var
            End Get
        End Property

        Public ReadOnly Property A3VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcA3Var
            End Get
        End Property

        Public ReadOnly Property A4VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcA4Var
            End Get
        End Property

        Public ReadOnly Property A5VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcA5Var
            End Get
        End Property

        Public ReadOnly Property AVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAVar
            End Get
        End Property

        Public ReadOnly Property IncludiDettA1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettA1
            End Get
        End Property

        Public ReadOnly Property IncludiDettA5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettA5
            End Get
        End Property

        Public ReadOnly Property TotDettA1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettA1
            End Get
        End Property

        Public ReadOnly Property Q_TotDettA1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettA1
            End Get
        End Property

        Public ReadOnly Property TotDettA5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettA5
            End Get
        End Property

        Public ReadOnly Property Q_TotDettA5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettA5
            End Get
        End Property

        Public ReadOnly Property IncludiDettB6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettB6
            End Get
        End Property

        Public ReadOnly Property TotDettB6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettB6
            End Get
        End Property

        Public ReadOnly Property Q_TotDettB6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettB6
            End Get
        End Property

        Public ReadOnly Property IncludiDettB7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettB7
            End Get
        End Property

        Public ReadOnly Property TotDettB7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettB7
            End Get
        End Property

        Public ReadOnly Property Q_TotDettB7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettB7
            End Get
        End Property

        Public ReadOnly Property IncludiDettB8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettB8
            End Get
        End Property

        Public ReadOnly Property TotDettB8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettB8
            End Get
        End Property

        Public ReadOnly Property Q_TotDettB8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettB8
            End Get
        End Property

        Public ReadOnly Property IncludiDettB9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettB9
            End Get
        End Property

        Public ReadOnly Property TotDettB9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettB9
            End Get
        End Property

        Public ReadOnly Property Q_TotDettB9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettB9
            End Get
        End Property

        Public ReadOnly Property IncludiDettB10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettB10
            End Get
        End Property

        Public ReadOnly Property TotDettB10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettB10
            End Get
        End Property

        Public ReadOnly Property Q_TotDettB10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettB10
            End Get
        End Property

        Public ReadOnly Property IncludiDettB14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettB14
            End Get
        End Property

        Public ReadOnly Property TotDettB14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettB14
            End Get
        End Property

        Public ReadOnly Property Q_TotDettB14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettB14
            End Get
        End Property

        Public ReadOnly Property BloccaN54Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaN54
            End Get
        End Property

        Public ReadOnly Property BloccaN55Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaN55
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is the third part of the key that FindByKey searches by, after ChiavePadre
        ''' and ChiaveCustom.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        Public ReadOnly Property IncDebCredTribColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncDebCredTrib
            End Get
        End Property

        Public ReadOnly Property AccIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccIres
            End Get
        End Property

        Public ReadOnly Property EccPregIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccPregIres
            End Get
        End Property

        Public ReadOnly Property RitenuteIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRitenuteIres
            End Get
        End Property

        Public ReadOnly Property AltriCredImpIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCredImpIres
            End Get
        End Property

        Public ReadOnly Property AccIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccIrap
            End Get
        End Property

        Public ReadOnly Property EccPregIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccPregIrap
            End Get
        End Property

        Public ReadOnly Property AltriCredImpIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCredImpIrap
            End Get
        End Property

        Public ReadOnly Property IresCorrenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIresCorrente
            End Get
        End Property

        Public ReadOnly Property IrapCorrenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrapCorrente
            End Get
        End Property

        Public ReadOnly Property ImpSostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost
            End Get
        End Property

        Public ReadOnly Property TotCanoniLeasingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCanoniLeasing
            End Get
        End Property

        Public ReadOnly Property EditCampiTribCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiTribComp
            End Get
        End Property

        Public ReadOnly Property EditCampiImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiImpDiff
            End Get
        End Property

        Public ReadOnly Property EditCampiPerdFiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiPerdFisc
            End Get
        End Property

        Public ReadOnly Property ProvenienzaTribCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaTribComp
            End Get
        End Property

        Public ReadOnly Property Blocca205Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca205
            End Get
        End Property

        Public ReadOnly Property Blocca206Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca206
            End Get
        End Property

        Public ReadOnly Property Blocca207Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca207
            End Get
        End Property

        Public ReadOnly Property Blocca208Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca208
            End Get
        End Property

        Public ReadOnly Property Blocca209Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca209
            End Get
        End Property

        Public ReadOnly Property Blocca210Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca210
            End Get
        End Property

        Public ReadOnly Property Blocca203Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca203
            End Get
        End Property

        Public ReadOnly Property Blocca204Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca204
            End Get
        End Property

        Public ReadOnly Property Blocca191Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca191
            End Get
        End Property

        Public ReadOnly Property Blocca192Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca192
            End Get
        End Property

        Public ReadOnly Property Blocca193Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca193
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in Rows, including rows marked Deleted but not yet accepted, so
                ' it can be higher than the number of rows a DataView shows.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _BIL_008Row
            Get
                ' The index is zero-based over Rows, and a value outside 0 to Count - 1 throws
                ' IndexOutOfRangeException. Rows marked Deleted are returned too, and reading
                ' their current fields throws DeletedRowInaccessibleException.
                Return CType(Me.Rows(index), _BIL_008Row)
            End Get
        End Property

        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' DataTable.Clone builds the copy through the runtime type, so this cast holds. The
            ' copy carries the schema but no rows.
            Dim cln As _BIL_008DataTable = CType(MyBase.Clone, _BIL_008DataTable)
            ' The column properties return fields rather than looking columns up by name, so the
            ' copy needs InitVars to bind those fields to bridator own columns. Without it, the copy's
            ' column properties would not refer to the copy's schema.
            cln.InitVars()
            Return cln
        End Function

        Public Function New_BIL_008Row() As _BIL_008Row
            ' The new row is detached. It has the table's schema but does not count in Count,
            ' Item, FindByKey or enumeration until Add_BIL_008Row adds it.
            Return CType(Me.NewRow, _BIL_008Row)
        End Function

        Public Sub Remove_BIL_008Row(ByVal row As _BIL_008Row)
            ' Rows.Remove detaches the row at once instead of leaving it in the Deleted state, so
            ' no pending deletion stays in the table for a data adapter to send.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_BIL_008Row(ByVal row As _BIL_008Row)
            ' Adding a row that already belongs to a table throws ArgumentException. When a
            ' primary key is set, a row that repeats an existing key throws ConstraintException.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Yields the rows as DataRow objects in Rows order, and callers cast each one to
            ' _BIL_008Row. Adding or removing rows while enumerating throws
            ' InvalidOperationException.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table creates, through NewRow or while loading data, is built here as
            ' a _BIL_008Row. The direct casts in Item, New_BIL_008Row and FindByKey rely on this.
            Return New _BIL_008Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            ' Must name the same type that NewRowFromBuilder creates, because DataTable uses it
            ' when it builds typed row arrays, for example in Select.
            Return GetType(_BIL_008Row)
        End Function

        Public Overloads Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _BIL_008Row
            ' Rows.Find matches against the table's primary key, so that key must be exactly
            ' ChiavePadre, ChiaveCustom and Sys_NumArc, in this order. A table without a primary
            ' key throws MissingPrimaryKeyException, and a key of another length throws
            ' ArgumentException. When no row matches, Find returns Nothing and the cast passes
            ' Nothing through, so callers must test for it.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _BIL_008Row)
        End Function
    End Class


    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _BIL_008Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Friend keeps row creation inside the assembly, so rows come from the table's builder and
        ''' Me.Table is already set when it is cast below.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The typed table is cached once, so each property reaches bridator column without casting
            ' Me.Table again. The row keeps this reference even after it is removed from Rows.
            Me.dtBIL_008 = CType(Me.Table, _BIL_008DataTable)
        End Sub


        Public Property FLAG() As String
            Get
                ' Reads go through GetFieldString with the field value and the column name, not
                ' through a direct cast. How a null field comes back is therefore decided there
                ' for every String property of this row.
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.FLAGColumn), Me.dtBIL_008.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Writes go through SetField with the current field value and the column name
                ' instead of setting Item directly. Every String setter of this row follows the
                ' same path.
                Me.SetField(Me.Item(Me.dtBIL_008.FLAGColumn), value, Me.dtBIL_008.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DataVar() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.DataVarColumn), Me.dtBIL_008.DataVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.DataVarColumn), value, Me.dtBIL_008.DataVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.OraVarColumn), Me.dtBIL_008.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.OraVarColumn), value, Me.dtBIL_008.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.FlagEditColumn), Me.dtBIL_008.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.FlagEditColumn), value, Me.dtBIL_008.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Together with ChiaveCustom and Sys_NumArc this value forms the FindByKey lookup.
        ''' Changing it on a row already in the table changes which key finds that row.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.ChiavePadreColumn), Me.dtBIL_008.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.ChiavePadreColumn), value, Me.dtBIL_008.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Second part of the FindByKey lookup. Changing it on an added row moves the row to a
        ''' different key, and a key that repeats an existing one is rejected by the primary-key
        ''' constraint.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.ChiaveCustomColumn), Me.dtBIL_008.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.ChiaveCustomColumn), value, Me.dtBIL_008.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property A2() As Long
            Get
                ' The plain getter is the signed overload with bolNegative set to False. Both read
                ' the same column, so any change to how amounts are read belongs in GetFieldlong,
                ' not here.
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A2Column), Me.dtBIL_008.A2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no sign flag, so the bolNegative handling is available only
                ' when reading.
                Me.SetField(Me.Item(Me.dtBIL_008.A2Column), value, Me.dtBIL_008.A2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload forwards bolNegative to GetFieldlong. Passing False gives the
        ''' same value as A2 without arguments. The same pairing is repeated for A3, A4, A5, A52,
        ''' A51, DiffArroPos and A51Altro.
        ''' </summary>
        Public ReadOnly Property A2( _
                    ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A2Column), Me.dtBIL_008.A2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property A3() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A3Column), Me.dtBIL_008.A3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.A3Column), value, Me.dtBIL_008.A3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property A3( _
                    ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A3Column), Me.dtBIL_008.A3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property A4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A4Column), Me.dtBIL_008.A4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.A4Column), value, Me.dtBIL_008.A4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property A4( _
                    ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A4Column), Me.dtBIL_008.A4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property A5() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A5Column), Me.dtBIL_008.A5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.A5Column), value, Me.dtBIL_008.A5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property A5( _
                    ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A5Column), Me.dtBIL_008.A5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property A52() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A52Column), Me.dtBIL_008.A52Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.A52Column), value, Me.dtBIL_008.A52Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property A52( _
                    ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A52Column), Me.dtBIL_008.A52Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property A51() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A51Column), Me.dtBIL_008.A51Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.A51Column), value, Me.dtBIL_008.A51Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property A51( _
                    ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A51Column), Me.dtBIL_008.A51Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DiffArroPos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffArroPosColumn), Me.dtBIL_008.DiffArroPosColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.DiffArroPosColumn), value, Me.dtBIL_008.DiffArroPosColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DiffArroPos( _
                    ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffArroPosColumn), Me.dtBIL_008.DiffArroPosColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property A51Altro() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A51AltroColumn), Me.dtBIL_008.A51AltroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.A51AltroColumn), value, Me.dtBIL_008.A51AltroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property A51Altro( _
                    ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.A51AltroColumn), Me.dtBIL_008.A51AltroColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
