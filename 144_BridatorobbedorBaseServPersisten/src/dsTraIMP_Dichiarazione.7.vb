Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_016DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Public Overloads Overrides Function Clone() As System.Data.DataTable
            ' The base clone copies the schema only, never the rows. InitVars is then called
            ' so the column fields behind the Column properties refer to the clone's own
            ' columns.
            Dim cln As _IMP_016DataTable = CType(MyBase.Clone, _IMP_016DataTable)
            ' This must run after the cast and before the clone is returned. Otherwise the row
            ' properties of rows created in the clone look up columns that do not belong to
            ' it.
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Each Column property returns the column object bound to this table instance. Row
        ''' properties read values through these objects, not by name, so they must point at
        ''' this table's columns. After Clone this holds only because InitVars is called.
        ''' </summary>
        Public ReadOnly Property NoSoci_PagPerColumn() As System.Data.DataColumn
            Get
                Return Me.dcNoSoci_PagPer
            End Get
        End Property

        Public ReadOnly Property Prof_Tot_1Column() As System.Data.DataColumn
            Get
                Return Me.dcProf_Tot_1
            End Get
        End Property

        Public ReadOnly Property Prof_PagPerColumn() As System.Data.DataColumn
            Get
                Return Me.dcProf_PagPer
            End Get
        End Property

        Public ReadOnly Property CoCoCo_Tot_1Column() As System.Data.DataColumn
            Get
                Return Me.dcCoCoCo_Tot_1
            End Get
        End Property

        Public ReadOnly Property CoCoCo_PagPerColumn() As System.Data.DataColumn
            Get
                Return Me.dcCoCoCo_PagPer
            End Get
        End Property

        Public ReadOnly Property SocCoCoCo_PagPerColumn() As System.Data.DataColumn
            Get
                Return Me.dcSocCoCoCo_PagPer
            End Get
        End Property

        Public ReadOnly Property SocCoCoCo_Tot_1Column() As System.Data.DataColumn
            Get
                Return Me.dcSocCoCoCo_Tot_1
            End Get
        End Property

        Public ReadOnly Property H_Ires0_CrePreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires0_CrePre
            End Get
        End Property

        Public ReadOnly Property H_Ires0_RiverColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires0_River
            End Get
        End Property

        Public ReadOnly Property H_Ires0_EccRivColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires0_EccRiv
            End Get
        End Property

        Public ReadOnly Property H_Ires0_CreCorrColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires0_CreCorr
            End Get
        End Property

        Public ReadOnly Property H_Ires0_EccCreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires0_EccCre
            End Get
        End Property

        Public ReadOnly Property H_Ires1_CrePreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires1_CrePre
            End Get
        End Property

        Public ReadOnly Property H_Ires1_RiverColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires1_River
            End Get
        End Property

        Public ReadOnly Property H_Ires1_EccRivColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires1_EccRiv
            End Get
        End Property

        Public ReadOnly Property H_Ires1_CreCorrColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires1_CreCorr
            End Get
        End Property

        Public ReadOnly Property H_Ires1_EccCreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires1_EccCre
            End Get
        End Property

        Public ReadOnly Property H_Ires2_CrePreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires2_CrePre
            End Get
        End Property

        Public ReadOnly Property H_Ires2_RiverColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires2_River
            End Get
        End Property

        Public ReadOnly Property H_Ires2_EccRivColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires2_EccRiv
            End Get
        End Property

        Public ReadOnly Property H_Ires2_CreCorrColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires2_CreCorr
            End Get
        End Property

        Public ReadOnly Property H_Ires2_EccCreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires2_EccCre
            End Get
        End Property

        Public ReadOnly Property H_Ires3_AccantColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires3_Accant
            End Get
        End Property

        Public ReadOnly Property H_Ires3_CreCorrColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Ires3_CreCorr
            End Get
        End Property

        Public ReadOnly Property H_IresT_CrePreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IresT_CrePre
            End Get
        End Property

        Public ReadOnly Property H_IresT_RiverColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IresT_River
            End Get
        End Property

        Public ReadOnly Property H_IresT_EccRivColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IresT_EccRiv
            End Get
        End Property

        Public ReadOnly Property H_IresT_CreCorrColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IresT_CreCorr
            End Get
        End Property

        Public ReadOnly Property H_IresT_EccCreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IresT_EccCre
            End Get
        End Property

        Public ReadOnly Property H_Irap0_CrePreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap0_CrePre
            End Get
        End Property

        Public ReadOnly Property H_Irap0_RiverColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap0_River
            End Get
        End Property

        Public ReadOnly Property H_Irap0_EccRivColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap0_EccRiv
            End Get
        End Property

        Public ReadOnly Property H_Irap0_CreCorrColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap0_CreCorr
            End Get
        End Property

        Public ReadOnly Property H_Irap0_EccCreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap0_EccCre
            End Get
        End Property

        Public ReadOnly Property H_Irap1_CrePreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap1_CrePre
            End Get
        End Property

        Public ReadOnly Property H_Irap1_RiverColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap1_River
            End Get
        End Property

        Public ReadOnly Property H_Irap1_EccRivColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap1_EccRiv
            End Get
        End Property

        Public ReadOnly Property H_Irap1_CreCorrColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap1_CreCorr
            End Get
        End Property

        Public ReadOnly Property H_Irap1_EccCreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap1_EccCre
            End Get
        End Property

        Public ReadOnly Property H_Irap2_CrePreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap2_CrePre
            End Get
        End Property

        Public ReadOnly Property H_Irap2_RiverColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap2_River
            End Get
        End Property

        Public ReadOnly Property H_Irap2_EccRivColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap2_EccRiv
            End Get
        End Property

        Public ReadOnly Property H_Irap2_CreCorrColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap2_CreCorr
            End Get
        End Property

        Public ReadOnly Property H_Irap2_EccCreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_Irap2_EccCre
            End Get
        End Property

        Public ReadOnly Property H_IrapT_CrePreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IrapT_CrePre
            End Get
        End Property

        Public ReadOnly Property H_IrapT_RiverColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IrapT_River
            End Get
        End Property

        Public ReadOnly Property H_IrapT_EccRivColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IrapT_EccRiv
            End Get
        End Property

        Public ReadOnly Property H_IrapT_CreCorrColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IrapT_CreCorr
            End Get
        End Property

        Public ReadOnly Property H_IrapT_EccCreColumn() As System.Data.DataColumn
            Get
                Return Me.dcH_IrapT_EccCre
            End Get
        End Property

        Public ReadOnly Property ChkDiffArrColumn() As System.Data.DataColumn
            Get
                Return Me.dcChkDiffArr
            End Get
        End Property

        Public ReadOnly Property DicuiImpDiffArrColumn() As System.Data.DataColumn
            Get
                Return Me.dcDicuiImpDiffArr
            End Get
        End Property

        Public ReadOnly Property ImpDiffArrColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpDiffArr
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' This includes rows marked Deleted that are not yet accepted, since they stay in Rows
        ''' until AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Rows(index) throws IndexOutOfRangeException outside 0 to Count - 1. The index
        ''' follows the order rows sit in Rows, not key order, and rows marked Deleted still
        ''' take a position.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _IMP_016Row
            Get
                Return CType(Me.Rows(index), _IMP_016Row)
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached. It is not in Rows, not counted by Count and not found by
        ''' FindByKey until it is passed to Add_IMP_016Row.
        ''' </summary>
        Public Function New_IMP_016Row() As _IMP_016Row

            Return CType(Me.NewRow, _IMP_016Row)

        End Function

        Public Sub Remove_IMP_016Row(ByVal row As _IMP_016Row)
            ' Rows.Remove detaches the row at once instead of marking it Deleted. No delete is
            ' pending for it, so an adapter update will not remove it from the store. Use the
            ' row's Delete method when the deletion must be saved.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_IMP_016Row(ByVal row As _IMP_016Row)
            ' The row must not already belong to a table; a row in another table raises
            ' ArgumentException. While constraints are enforced, a row whose three key values
            ' repeat an existing row raises ConstraintException and is not added.
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as Object in Rows order, deleted rows included. Each one can be cast
        ''' to _IMP_016Row because of NewRowFromBuilder. Reading a field of a Deleted row
        ''' through bridator properties throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Every row this table creates comes from here, whether through NewRow, Rows.Add with
        ''' values, Load or an adapter fill, so every row in it is an _IMP_016Row. The casts in
        ''' Item, New_IMP_016Row and FindByKey rely on this and would throw InvalidCastException
        ''' if a plain DataRow were returned.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _IMP_016Row(builder)
        End Function

        ''' <summary>
        ''' DataTable builds bridator row arrays, such as the results of Select and GetErrors, with
        ''' this type, so those arrays can be cast to _IMP_016Row(). Keep it in step with
        ''' NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_IMP_016Row)
        End Function

        ''' <summary>
        ''' Rows.Find matches the values by position against the table's primary key, so the key
        ''' must be exactly these three columns in this order: ChiavePadre, ChiaveCustom,
        ''' Sys_NumArc. With no primary key Find throws MissingPrimaryKeyException, and a key of
        ''' another length gives ArgumentException. When no row matches, the result is Nothing,
        ''' not an exception.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _IMP_016Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _IMP_016Row)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _IMP_016Row
        Inherits DataRowBase

        ''' <summary>
        ''' Friend, so callers cannot build rows themselves. Rows come only from the table
        ''' through NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already tied the row to bridator table, so this caches the table that
            ' created the row. It stays that table while the row is detached as well.
            Me.dtIMP_016 = CType(Me.Table, _IMP_016DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' Me(column) reads the current value. On a row marked Deleted the getter
                ' therefore throws DeletedRowInaccessibleException before GetFieldString is
                ' reached.
                Return MyBase.GetFieldString(Me(Me.dtIMP_016.FLAGColumn), Me.dtIMP_016.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter also evaluates Me(column) first to pass the current value along,
                ' so it too throws on a row marked Deleted.
                MyBase.SetField(Me(Me.dtIMP_016.FLAGColumn), value, Me.dtIMP_016.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_016.DatVarColumn), Me.dtIMP_016.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_016.DatVarColumn), value, Me.dtIMP_016.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_016.OraVarColumn), Me.dtIMP_016.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_016.OraVarColumn), value, Me.dtIMP_016.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_016.FlagEditColumn), Me.dtIMP_016.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_016.FlagEditColumn), value, Me.dtIMP_016.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_016.ChiavePadreColumn), Me.dtIMP_016.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' ChiavePadre is the first of the three key values FindByKey searches on.
                ' Changing it on a row already in the table moves the row under another key
                ' and, while constraints are enforced, raises ConstraintException if that key
                ' is taken.
                MyBase.SetField(Me(Me.dtIMP_016.ChiavePadreColumn), value, Me.dtIMP_016.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_016.ChiaveCustomColumn), Me.dtIMP_016.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' ChiaveCustom is the second key value for FindByKey, with the same rule as
                ' ChiavePadre on duplicates.
                MyBase.SetField(Me(Me.dtIMP_016.ChiaveCustomColumn), value, Me.dtIMP_016.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property RipContab() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_016.RipContabColumn), Me.dtIMP_016.RipContabColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_016.RipContabColumn), value, Me.dtIMP_016.RipContabColumn.ColumnName)
            End Set
        End Property

        Public Property Totale_CompEs() As Decimal
            Get
                ' The parameterless getter passes False for bolNegative. The read-only
                ' overload below reads the same column and only lets the caller choose that
                ' flag. Only the parameterless form can be set. The same pairing holds for
                ' Totale_PagPer and the H_Plus and H_1 amounts.
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Totale_CompEsColumn), Me.dtIMP_016.Totale_CompEsColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' The setter takes no sign flag. Whatever Decimal the caller passes is handed
                ' to SetField as it is.
                MyBase.SetField(Me(Me.dtIMP_016.Totale_CompEsColumn), value, Me.dtIMP_016.Totale_CompEsColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB picks between the two Totale_CompEs forms by argument count. With no argument it
        ''' is the settable property using False, with one argument it is this read-only form.
        ''' For example, Totale_CompEs(True) reads the same stored value as Totale_CompEs,
        ''' passing True instead of False.
        ''' </summary>
        Public ReadOnly Property Totale_CompEs(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Totale_CompEsColumn), Me.dtIMP_016.Totale_CompEsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Totale_PagPer() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Totale_PagPerColumn), Me.dtIMP_016.Totale_PagPerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_016.Totale_PagPerColumn), value, Me.dtIMP_016.Totale_PagPerColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Totale_PagPer(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Totale_PagPerColumn), Me.dtIMP_016.Totale_PagPerColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Calc_H() As Short
            Get
                ' The Short fields have no bolNegative overload. A value set here must fit in
                ' Short, -32768 to 32767. A wider value converted implicitly at the call site,
                ' allowed with Option Strict Off, throws OverflowException.
                Return MyBase.GetFieldShort(Me(Me.dtIMP_016.Calc_HColumn), Me.dtIMP_016.Calc_HColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me(Me.dtIMP_016.Calc_HColumn), value, Me.dtIMP_016.Calc_HColumn.ColumnName)
            End Set
        End Property

        Public Property CalcImpAntIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_016.CalcImpAntIrapColumn), Me.dtIMP_016.CalcImpAntIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me(Me.dtIMP_016.CalcImpAntIrapColumn), value, Me.dtIMP_016.CalcImpAntIrapColumn.ColumnName)
            End Set
        End Property

        Public Property CalcImpAntIres() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_016.CalcImpAntIresColumn), Me.dtIMP_016.CalcImpAntIresColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me(Me.dtIMP_016.CalcImpAntIresColumn), value, Me.dtIMP_016.CalcImpAntIresColumn.ColumnName)
            End Set
        End Property

        Public Property H_Plus_Imp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_ImpColumn), Me.dtIMP_016.H_Plus_ImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_016.H_Plus_ImpColumn), value, Me.dtIMP_016.H_Plus_ImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property H_Plus_Imp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_ImpColumn), Me.dtIMP_016.H_Plus_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Plus_1() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_1Column), Me.dtIMP_016.H_Plus_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_016.H_Plus_1Column), value, Me.dtIMP_016.H_Plus_1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property H_Plus_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_1Column), Me.dtIMP_016.H_Plus_1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Plus_2() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_2Column), Me.dtIMP_016.H_Plus_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_016.H_Plus_2Column), value, Me.dtIMP_016.H_Plus_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property H_Plus_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_2Column), Me.dtIMP_016.H_Plus_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Plus_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_3Column), Me.dtIMP_016.H_Plus_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_016.H_Plus_3Column), value, Me.dtIMP_016.H_Plus_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property H_Plus_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_3Column), Me.dtIMP_016.H_Plus_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Plus_Res() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_ResColumn), Me.dtIMP_016.H_Plus_ResColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_016.H_Plus_ResColumn), value, Me.dtIMP_016.H_Plus_ResColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property H_Plus_Res(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_ResColumn), Me.dtIMP_016.H_Plus_ResColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Plus_Irap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_IrapColumn), Me.dtIMP_016.H_Plus_IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_016.H_Plus_IrapColumn), value, Me.dtIMP_016.H_Plus_IrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property H_Plus_Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_IrapColumn), Me.dtIMP_016.H_Plus_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_1_Imp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_ImpColumn), Me.dtIMP_016.H_1_ImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_016.H_1_ImpColumn), value, Me.dtIMP_016.H_1_ImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property H_1_Imp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_ImpColumn), Me.dtIMP_016.H_1_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
