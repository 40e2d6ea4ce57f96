Imports Bridator.Framework.Base.Serv_DefBase
Imports Bridator.Framework.Base.Serv_Persistenza

Partial Public Class ds750_450
    Inherits DataSetBase


    Partial Public Class _750_450DataTable
        Inherits DataTableBase
        Implements IEnumerable


        ''' <summary>
        ''' These accessors expose the cached column objects for column-based access such as row
        ''' indexers or filters. The row properties use the matching columns in the same way.
        ''' </summary>
        Public ReadOnly Property W2_IrpCreColumn() As DataColumn
            Get
                Return Me.dcW2_IrpCre
            End Get
        End Property

        Public ReadOnly Property W_CreIRESDaRXColumn() As DataColumn
            Get
                Return Me.dcW_CreIRESDaRX
            End Get
        End Property

        Public ReadOnly Property W_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW_CalcCredIRES
            End Get
        End Property

        Public ReadOnly Property W_CreDimAccColumn() As DataColumn
            Get
                Return Me.dcW_CreDimAcc
            End Get
        End Property

        Public ReadOnly Property W_Calc_AccColumn() As DataColumn
            Get
                Return Me.dcW_Calc_Acc
            End Get
        End Property

        Public ReadOnly Property W_ImpostaColumn() As DataColumn
            Get
                Return Me.dcW_Imposta
            End Get
        End Property

        Public ReadOnly Property W_AccTotColumn() As DataColumn
            Get
                Return Me.dcW_AccTot
            End Get
        End Property

        Public ReadOnly Property W_IAccColumn() As DataColumn
            Get
                Return Me.dcW_IAcc
            End Get
        End Property

        Public ReadOnly Property W_IAccDaVersColumn() As DataColumn
            Get
                Return Me.dcW_IAccDaVers
            End Get
        End Property

        Public ReadOnly Property W_IIAccColumn() As DataColumn
            Get
                Return Me.dcW_IIAcc
            End Get
        End Property

        Public ReadOnly Property W_IIAccDaVersColumn() As DataColumn
            Get
                Return Me.dcW_IIAccDaVers
            End Get
        End Property

        Public ReadOnly Property W_IrpCreColumn() As DataColumn
            Get
                Return Me.dcW_IrpCre
            End Get
        End Property

        Public ReadOnly Property W2_DaVersareColumn() As DataColumn
            Get
                Return Me.dcW2_DaVersare
            End Get
        End Property

        Public ReadOnly Property W_DaVersareColumn() As DataColumn
            Get
                Return Me.dcW_DaVersare
            End Get
        End Property

        Public ReadOnly Property I_IAccVers_Rid_VersColumn() As DataColumn
            Get
                Return Me.dcI_IAccVers_Rid_Vers
            End Get
        End Property

        Public ReadOnly Property I_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcI_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property I_RideterminaColumn() As DataColumn
            Get
                Return Me.dcI_Ridetermina
            End Get
        End Property

        Public ReadOnly Property I_AccRidColumn() As DataColumn
            Get
                Return Me.dcI_AccRid
            End Get
        End Property

        Public ReadOnly Property I_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcI_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property I_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcI_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property I_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcI_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property I_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcI_IIAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property Q_IAccDaVer_VersColumn() As DataColumn
            Get
                Return Me.dcQ_IAccDaVer_Vers
            End Get
        End Property

        Public ReadOnly Property Q_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcQ_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property Q_RideterminaColumn() As DataColumn
            Get
                Return Me.dcQ_Ridetermina
            End Get
        End Property

        Public ReadOnly Property Q_AccRidColumn() As DataColumn
            Get
                Return Me.dcQ_AccRid
            End Get
        End Property

        Public ReadOnly Property Q_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcQ_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property Q_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcQ_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property Q_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcQ_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property Q_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcQ_IIAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property W2_IAccDaVers_VersColumn() As DataColumn
            Get
                Return Me.dcW2_IAccDaVers_Vers
            End Get
        End Property

        Public ReadOnly Property W2_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcW2_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property W2_RideterminaColumn() As DataColumn
            Get
                Return Me.dcW2_Ridetermina
            End Get
        End Property

        Public ReadOnly Property W2_AccRidColumn() As DataColumn
            Get
                Return Me.dcW2_AccRid
            End Get
        End Property

        Public ReadOnly Property W2_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW2_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property W2_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW2_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property W2_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW2_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property W2_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW2_IIAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property W_IAccDaVers_VersColumn() As DataColumn
            Get
                Return Me.dcW_IAccDaVers_Vers
            End Get
        End Property

        Public ReadOnly Property W_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcW_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property W_RideterminaColumn() As DataColumn
            Get
                Return Me.dcW_Ridetermina
            End Get
        End Property

        Public ReadOnly Property W_AccRidColumn() As DataColumn
            Get
                Return Me.dcW_AccRid
            End Get
        End Property

        Public ReadOnly Property W_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property W_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property W_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property W_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW_IIAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property SimulaRideColumn() As DataColumn
            Get
                Return Me.dcSimulaRide
            End Get
        End Property

        Public ReadOnly Property W8_CreIRESDaRXColumn() As DataColumn
            Get
                Return Me.dcW8_CreIRESDaRX
            End Get
        End Property

        Public ReadOnly Property W8_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW8_CalcCredIRES
            End Get
        End Property

        Public ReadOnly Property W8_CreDimAccColumn() As DataColumn
            Get
                Return Me.dcW8_CreDimAcc
            End Get
        End Property

        Public ReadOnly Property W8_Calc_AccColumn() As DataColumn
            Get
                Return Me.dcW8_Calc_Acc
            End Get
        End Property

        Public ReadOnly Property W8_ImpostaColumn() As DataColumn
            Get
                Return Me.dcW8_Imposta
            End Get
        End Property

        Public ReadOnly Property W8_AccTotColumn() As DataColumn
            Get
                Return Me.dcW8_AccTot
            End Get
        End Property

        Public ReadOnly Property W8_IAccColumn() As DataColumn
            Get
                Return Me.dcW8_IAcc
            End Get
        End Property

        Public ReadOnly Property W8_IAccDaVersColumn() As DataColumn
            Get
                Return Me.dcW8_IAccDaVers
            End Get
        End Property

        Public ReadOnly Property W8_IIAccColumn() As DataColumn
            Get
                Return Me.dcW8_IIAcc
            End Get
        End Property

        Public ReadOnly Property W8_IIAccDaVersColumn() As DataColumn
            Get
                Return Me.dcW8_IIAccDaVers
            End Get
        End Property

        Public ReadOnly Property W8_IAccDaVers_VersColumn() As DataColumn
            Get
                Return Me.dcW8_IAccDaVers_Vers
            End Get
        End Property

        Public ReadOnly Property W8_IrpCreColumn() As DataColumn
            Get
                Return Me.dcW8_IrpCre
            End Get
        End Property

        Public ReadOnly Property W8_DaVersareColumn() As DataColumn
            Get
                Return Me.dcW8_DaVersare
            End Get
        End Property

        Public ReadOnly Property W8_Ridetermina_IColumn() As DataColumn
            Get
                Return Me.dcW8_Ridetermina_I
            End Get
        End Property

        Public ReadOnly Property W8_RideterminaColumn() As DataColumn
            Get
                Return Me.dcW8_Ridetermina
            End Get
        End Property

        Public ReadOnly Property W8_AccRidColumn() As DataColumn
            Get
                Return Me.dcW8_AccRid
            End Get
        End Property

        Public ReadOnly Property W8_IAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW8_IAccDovRid
            End Get
        End Property

        Public ReadOnly Property W8_IIAccDovRidColumn() As DataColumn
            Get
                Return Me.dcW8_IIAccDovRid
            End Get
        End Property

        Public ReadOnly Property W8_IAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW8_IAccDaVersRid
            End Get
        End Property

        Public ReadOnly Property W8_IIAccDaVersRidColumn() As DataColumn
            Get
                Return Me.dcW8_IIAccDaVersRid
            End Get
        End Property

        ''' <summary>
        ''' Third part of the key FindByKey searches on.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted that have not yet been accepted, so this
                ' can exceed the number of live rows.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_450Row
            Get
                ' Throws IndexOutOfRangeException outside 0 to Count - 1. Deleted rows not yet
                ' accepted still sit at their index, and reading their fields fails.
                Return CType(Me.Rows(index), _750_450Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' The base Clone copies only the schema, not the rows. InitVars runs on the copy so
            ' bridator cached column fields are set up for the copy itself, not left on the source
            ' table.
            Dim cln As _750_450DataTable = CType(MyBase.Clone(), _750_450DataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_450Row() As _750_450Row
            ' The row is detached until Add_750_450Row is called. Setting fields first lets key
            ' columns be filled before the key check runs on add.
            Return CType(Me.NewRow(), _750_450Row)
        End Function

        Public Sub Remove_750_450Row(ByVal row As _750_450Row)
            ' Rows.Remove works like Delete followed by AcceptChanges. The row leaves the table at
            ' once and no pending deletion is kept, so change-based persistence will not see it as
            ' deleted.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_450Row(ByVal row As _750_450Row)
            ' The row must come from New_750_450Row on this same table and not already be added,
            ' or Rows.Add throws. A duplicate primary key raises a constraint error.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements IEnumerable.GetEnumerator
            ' Enumerates Rows directly, deleted-but-unaccepted rows included. Adding or removing
            ' rows while enumerating throws InvalidOperationException.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Creating every row as _750_450Row is what lets the CType casts in Item,
            ' New_750_450Row and FindByKey succeed. A plain DataRow here would make them throw
            ' InvalidCastException.
            Return New _750_450Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Must name the same type NewRowFromBuilder creates, so the base table and the typed
            ' casts agree on the row class.
            Return GetType(_750_450Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_450Row
            ' Rows.Find needs a primary key of exactly three columns, in the order ChiavePadre,
            ' ChiaveCustom, Sys_NumArc. Without that key it throws. If the value count or order
            ' doesn't match the key, the lookup fails or matches the wrong parts. It returns
            ' Nothing when no row matches.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_450Row)
        End Function

    End Class

    <DebuggerStepThrough()> _
    Partial Public Class _750_450Row
        Inherits DataRowBase

        ''' <summary>
        ''' Friend, so rows are only made through the table's row builder, never directly by outside
        ''' code.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table once, because every property reads bridator column through it.
            ' The cast always holds, since only NewRowFromBuilder of _750_450DataTable creates
            ' these rows.
            Me.dt750_450 = CType(Me.Table, _750_450DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(dt750_450.FLAGColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(value, dt750_450.FLAGColumn)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(dt750_450.DatVarColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(value, dt750_450.DatVarColumn)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(dt750_450.OraVarColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(value, dt750_450.OraVarColumn)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(dt750_450.FlagEditColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(value, dt750_450.FlagEditColumn)
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(dt750_450.ChiavePadreColumn)
            End Get
            Set(ByVal value As String)
                ' First part of the key FindByKey searches on. If that three-column key is set,
                ' changing it to values another row already holds fails the constraint.
                MyBase.SetField(value, dt750_450.ChiavePadreColumn)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(dt750_450.ChiaveCustomColumn)
            End Get
            Set(ByVal value As String)
                ' Second part of the FindByKey key, with the same uniqueness rule as ChiavePadre.
                MyBase.SetField(value, dt750_450.ChiaveCustomColumn)
            End Set
        End Property

        Public Property Calcolo() As Short
            Get
                ' Read as Short to match the numeric codes the setter accepts.
                Return MyBase.GetFieldShort(dt750_450.CalcoloColumn)
            End Get
            Set(ByVal value As Short)
                ' The check is a substring search on the value's text, not a numeric range test. A
                ' Short's text never contains "|", so only the single digits 0 and 1 match. A
                ' rejected value only shows a message box: the old field value stays and the
                ' setter returns normally, so callers get no exception and must not assume the
                ' assignment took effect.
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_450", value.ToString))
                Else
                    MyBase.SetField(value, dt750_450.CalcoloColumn)
                End If
            End Set
        End Property

        Public Property I_CodReg() As String
            Get
                Return MyBase.GetFieldString(dt750_450.I_CodRegColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(value, dt750_450.I_CodRegColumn)
            End Set
        End Property

        Public Property I_DesReg_Irap() As String
            Get
                Return MyBase.GetFieldString(dt750_450.I_DesReg_IrapColumn)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(value, dt750_450.I_DesReg_IrapColumn)
            End Set
        End Property

        Public Property I_TotImpRid_Rid() As Long
            Get
                ' The parameterless form is the same as the overload below called with bolNegative
                ' = False.
                Return MyBase.GetFieldlong(dt750_450.I_TotImpRid_RidColumn, False)
            End Get
            Set(ByVal value As Long)
                ' The setter stores the value as given, with no range or sign check, unlike the
                ' coded option setters.
                MyBase.SetField(value, dt750_450.I_TotImpRid_RidColumn)
            End Set
        End Property
        ''' <summary>
        ''' Overload that passes the caller's bolNegative through to the base read. The
        ''' parameterless property above always passes False.
        ''' </summary>
        Public ReadOnly Property I_TotImpRid_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_TotImpRid_RidColumn, bolNegative)
            End Get
        End Property

        Public Property I_CreIrap() As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_CreIrapColumn, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(value, dt750_450.I_CreIrapColumn)
            End Set
        End Property
        Public ReadOnly Property I_CreIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_CreIrapColumn, bolNegative)
            End Get
        End Property

        Public Property I_CalcCredIRAP() As Short
            Get
                ' Read as Short, like Calcolo. Only 0 to 2 can be written through this property.
                Return MyBase.GetFieldShort(dt750_450.I_CalcCredIRAPColumn)
            End Get
            Set(ByVal value As Short)
                ' Same substring test as Calcolo, so only 0, 1 and 2 pass. Any other value,
                ' negatives included, shows the message and leaves the stored value unchanged
                ' without throwing.
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna I_CalcCredIRAP della tabella 750_450", value.ToString))
                Else
                    MyBase.SetField(value, dt750_450.I_CalcCredIRAPColumn)
                End If
            End Set
        End Property

        Public Property I_CreDimAcc() As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_CreDimAccColumn, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(value, dt750_450.I_CreDimAccColumn)
            End Set
        End Property
        Public ReadOnly Property I_CreDimAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_CreDimAccColumn, bolNegative)
            End Get
        End Property

        Public Property I_FlagCalcAcc_Rid() As Short
            Get
                ' Read as Short. Only 0 to 4 can be written through this property.
                Return MyBase.GetFieldShort(dt750_450.I_FlagCalcAcc_RidColumn)
            End Get
            Set(ByVal value As Short)
                ' Accepts only 0 to 4 through the same substring test. A multi-digit value such as
                ' 12 fails because the allowed text puts "|" between the digits. On failure the
                ' field keeps bridator previous value.
                If Not "0|1|2|3|4".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna I_FlagCalcAcc_Rid della tabella 750_450", value.ToString))
                Else
                    MyBase.SetField(value, dt750_450.I_FlagCalcAcc_RidColumn)
                End If
            End Set
        End Property

        Public Property I_ImpAcconto_Rid() As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_ImpAcconto_RidColumn, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(value, dt750_450.I_ImpAcconto_RidColumn)
            End Set
        End Property
        Public ReadOnly Property I_ImpAcconto_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(dt750_450.I_ImpAcconto_RidColumn, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This and the two amounts after it are Decimal, unlike the Long amounts above, so they
        ''' can hold fractional values.
        ''' </summary>
        Public Property I_AccTot_Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_AccTot_RidColumn, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(value, dt750_450.I_AccTot_RidColumn)
            End Set
        End Property
        Public ReadOnly Property I_AccTot_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_AccTot_RidColumn, bolNegative)
            End Get
        End Property

        Public Property I_IAccDov_Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_IAccDov_RidColumn, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(value, dt750_450.I_IAccDov_RidColumn)
            End Set
        End Property
        Public ReadOnly Property I_IAccDov_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_IAccDov_RidColumn, bolNegative)
            End Get
        End Property

        Public Property I_IAccVers_Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_IAccVers_RidColumn, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(value, dt750_450.I_IAccVers_RidColumn)
            End Set
        End Property
        Public ReadOnly Property I_IAccVers_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(dt750_450.I_IAccVers_RidColumn, bolNegative)
            End Get
        End Property


    End Class

End Class
