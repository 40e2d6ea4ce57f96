Partial Public Class ds750_Obbligatori
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

	Partial Public Class _750_450DataTable
		Inherits bridator.Framework.Base.serv_DefBase.DataTableBase
		Implements System.Collections.IEnumerable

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
		''' Sys_NumArc is the third value of the key passed to FindByKey, after ChiavePadre and
		''' ChiaveCustom.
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
				' Rows.Count also counts rows that are marked deleted but whose changes have not
				' been accepted.
				Return Me.Rows.Count
			End Get
		End Property

		Default Public ReadOnly Property Item(ByVal index As Integer) As _750_450Row
			Get
				' The index is a position in Rows, not a key; use FindByKey to look a row up by
				' key. An index outside 0 to Count - 1 throws.
				Return CType(Me.Rows(index), _750_450Row)
			End Get
		End Property

		Public Overrides Function Clone() As DataTable
			' DataTable.Clone copies the schema but not the rows. InitVars is called on the copy
			' so that bridator column fields belong to it; without this, the column properties of the
			' clone would not refer to the clone's own columns.
			Dim cln As _750_450DataTable = CType(MyBase.Clone, _750_450DataTable)
			cln.InitVars()
			Return cln
		End Function

		Public Function New_750_450Row() As _750_450Row
			' The new row is detached and is not counted until Add_750_450Row is called. The cast
			' succeeds only because NewRowFromBuilder returns _750_450Row.
			Return CType(Me.NewRow, _750_450Row)
		End Function

		Public Sub Remove_750_450Row(ByVal row As _750_450Row)
			' Rows.Remove takes the row out of the collection without leaving it marked as
			' deleted. A later adapter update therefore issues no delete for this row. Use
			' row.Delete when the deletion must be saved.
			Me.Rows.Remove(row)
		End Sub

		Public Sub Add_750_450Row(ByVal row As _750_450Row)
			' Rows.Add enforces the table's constraints. A row whose key duplicates an existing
			' one, or a row that belongs to another table, is rejected with an exception.
			Me.Rows.Add(row)
		End Sub

		Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
			' The enumeration walks Rows directly, so it also yields rows marked deleted. Adding
			' or removing rows while the enumeration is running invalidates the enumerator.
			Return Me.Rows.GetEnumerator
		End Function

		Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
			' This override makes NewRow build _750_450Row instances. The casts in New_750_450Row
			' and in the default Item property rely on it.
			Return New _750_450Row(builder)
		End Function

		Protected Overrides Function GetRowType() As System.Type
			' This gives the DataTable the typed row class to use when it creates arrays of rows.
			' It must name the same class that NewRowFromBuilder constructs.
			Return GetType(_750_450Row)
		End Function

		Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_450Row
			' Rows.Find matches against the table's primary key, so the values must be passed in
			' the same order as the key columns. Rows.Find throws if the table has no primary key
			' or if the key has a different number of columns. If no row matches, this returns
			' Nothing rather than throwing.
			Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_450Row)
		End Function
	End Class
	'''<summary>
	'''Represents strongly named DataRow class.
	'''</summary>
	<System.Diagnostics.DebuggerStepThrough()>
	Partial Public Class _750_450Row
		Inherits bridator.Framework.Base.serv_DefBase.DataRowBase

		''' <summary>
		''' The constructor is Friend, so rows are created only through the table's NewRow path,
		''' where the builder ties the row to this table.
		''' </summary>
		Friend Sub New(ByVal rb As DataRowBuilder)
			MyBase.New(rb)
			' Me.Table is the table passed in through the builder. The cast fails if a row of this
			' class is built for any other table type.
			Me.dt750_450 = CType(Me.Table, _750_450DataTable)
		End Sub

		Public Property FLAG() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.FLAGColumn), Me.dt750_450.FLAGColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.FLAGColumn), value, Me.dt750_450.FLAGColumn.ColumnName)
			End Set
		End Property

		Public Property DatVar() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.DatVarColumn), Me.dt750_450.DatVarColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.DatVarColumn), value, Me.dt750_450.DatVarColumn.ColumnName)
			End Set
		End Property

		Public Property OraVar() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.OraVarColumn), Me.dt750_450.OraVarColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.OraVarColumn), value, Me.dt750_450.OraVarColumn.ColumnName)
			End Set
		End Property

		Public Property FlagEdit() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.FlagEditColumn), Me.dt750_450.FlagEditColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.FlagEditColumn), value, Me.dt750_450.FlagEditColumn.ColumnName)
			End Set
		End Property

		Public Property ChiavePadre() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.ChiavePadreColumn), Me.dt750_450.ChiavePadreColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.ChiavePadreColumn), value, Me.dt750_450.ChiavePadreColumn.ColumnName)
			End Set
		End Property

		Public Property ChiaveCustom() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.ChiaveCustomColumn), Me.dt750_450.ChiaveCustomColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.ChiaveCustomColumn), value, Me.dt750_450.ChiaveCustomColumn.ColumnName)
			End Set
		End Property

		Public Property Calcolo() As Int16
			Get
				' The getter returns whatever the column holds and does not apply the
				' allowed-value check. Data loaded from storage can therefore hold values the
				' setter would refuse.
				Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_450.CalcoloColumn), Me.dt750_450.CalcoloColumn.ColumnName)
			End Get
			Set(ByVal value As Int16)
				' The accepted values are those whose decimal text appears inside "0|1". For
				' example, 0 and 1 are stored, while 2, -1 and 10 are rejected. On rejection the
				' setter shows a message box and leaves the stored value unchanged, and no
				' exception reaches the caller. Code that assigns this property must not assume
				' the write took effect.
				If ("0|1".Contains(value.ToString) = False) Then
					MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_450")
					' Exit Property skips the SetField below, so a rejected value never reaches
					' the row.
					Exit Property
				End If
				MyBase.SetField(MyBase.Item(Me.dt750_450.CalcoloColumn), value, Me.dt750_450.CalcoloColumn.ColumnName)
			End Set
		End Property

		Public Property I_CodReg() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.I_CodRegColumn), Me.dt750_450.I_CodRegColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_CodRegColumn), value, Me.dt750_450.I_CodRegColumn.ColumnName)
			End Set
		End Property

		Public Property I_DesReg_Irap() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.I_DesReg_IrapColumn), Me.dt750_450.I_DesReg_IrapColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_DesReg_IrapColumn), value, Me.dt750_450.I_DesReg_IrapColumn.ColumnName)
			End Set
		End Property

		Public Property I_TotImpRid_Rid() As Long
			Get
				' The parameterless getter always passes False as the last argument of
				' GetFieldlong. The overload that takes bolNegative lets the caller choose that
				' argument, and the setter never uses it.
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_TotImpRid_RidColumn), Me.dt750_450.I_TotImpRid_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_TotImpRid_RidColumn), value, Me.dt750_450.I_TotImpRid_RidColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' This read-only overload shares bridator column with the settable I_TotImpRid_Rid. The two
		''' differ only in the flag forwarded to GetFieldlong.
		''' </summary>
		Public ReadOnly Property I_TotImpRid_Rid(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_TotImpRid_RidColumn), Me.dt750_450.I_TotImpRid_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_CreIrap() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_CreIrapColumn), Me.dt750_450.I_CreIrapColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_CreIrapColumn), value, Me.dt750_450.I_CreIrapColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_CreIrap(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_CreIrapColumn), Me.dt750_450.I_CreIrapColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_CalcCredIRAP() As Int16
			Get
				' As with Calcolo, reads are not checked against the allowed values "0|1|2". Only
				' assignments through this setter are checked.
				Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_450.I_CalcCredIRAPColumn), Me.dt750_450.I_CalcCredIRAPColumn.ColumnName)
			End Get
			Set(ByVal value As Int16)
				' Only 0, 1 and 2 pass this check, because each is a substring of "0|1|2". A value
				' such as 3 or -2 triggers the message box, and the previous value stays in place.
				If ("0|1|2".Contains(value.ToString) = False) Then
					MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna I_CalcCredIRAP della tabella 750_450")
					Exit Property
				End If
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_CalcCredIRAPColumn), value, Me.dt750_450.I_CalcCredIRAPColumn.ColumnName)
			End Set
		End Property

		Public Property I_CreDimAcc() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_CreDimAccColumn), Me.dt750_450.I_CreDimAccColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_CreDimAccColumn), value, Me.dt750_450.I_CreDimAccColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_CreDimAcc(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_CreDimAccColumn), Me.dt750_450.I_CreDimAccColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_FlagCalcAcc_Rid() As Int16
			Get
				Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_450.I_FlagCalcAcc_RidColumn), Me.dt750_450.I_FlagCalcAcc_RidColumn.ColumnName)
			End Get
			Set(ByVal value As Int16)
				' Values 0 through 4 are stored. A value such as 5, 12 or -1 is not a substring of
				' the list, so it is refused with the message box and the old value is kept.
				If ("0|1|2|3|4".Contains(value.ToString) = False) Then
					MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna I_FlagCalcAcc_Rid della tabella 750_450")
					Exit Property
				End If
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_FlagCalcAcc_RidColumn), value, Me.dt750_450.I_FlagCalcAcc_RidColumn.ColumnName)
			End Set
		End Property

		Public Property I_ImpAcconto_Rid() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_ImpAcconto_RidColumn), Me.dt750_450.I_ImpAcconto_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_ImpAcconto_RidColumn), value, Me.dt750_450.I_ImpAcconto_RidColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_ImpAcconto_Rid(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_ImpAcconto_RidColumn), Me.dt750_450.I_ImpAcconto_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_AccTot_Rid() As Decimal
			Get
				' The parameterless getter always passes False to GetFieldDec. Use the overload
				' below when a different flag is needed.
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_AccTot_RidColumn), Me.dt750_450.I_AccTot_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Decimal)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_AccTot_RidColumn), value, Me.dt750_450.I_AccTot_RidColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_AccTot_Rid(ByVal bolNegative As Boolean) As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_AccTot_RidColumn), Me.dt750_450.I_AccTot_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_IAccDov_Rid() As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_IAccDov_RidColumn), Me.dt750_450.I_IAccDov_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Decimal)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_IAccDov_RidColumn), value, Me.dt750_450.I_IAccDov_RidColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_IAccDov_Rid(ByVal bolNegative As Boolean) As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_IAccDov_RidColumn), Me.dt750_450.I_IAccDov_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_IAccVers_Rid() As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_IAccVers_RidColumn), Me.dt750_450.I_IAccVers_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Decimal)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_IAccVers_RidColumn), value, Me.dt750_450.I_IAccVers_RidColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_IAccVers_Rid(ByVal bolNegative As Boolean) As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_IAccVers_RidColumn), Me.dt750_450.I_IAccVers_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

	End Class

End Class
