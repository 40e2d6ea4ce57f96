Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
	Inherits DataSetBase
	
	Partial Public Class _IMP_001DataTable
		Inherits DataTableBase
		Implements System.Collections.IEnumerable
		
        ''' <summary>
        ''' The column accessors hand out this table instance's own DataColumn objects, for use with
        ''' row indexers, Select or expressions. A cloned table has bridator own columns, so they must
        ''' not be mixed across tables.
        ''' </summary>
        Public ReadOnly Property IniPerColumn() As DataColumn
            Get
                Return dcIniPer
            End Get
        End Property

        Public ReadOnly Property FinPerColumn() As DataColumn
            Get
                Return dcFinPer
            End Get
        End Property

        Public ReadOnly Property SimulazioneColumn() As DataColumn
            Get
                Return dcSimulazione
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichCNMColumn() As DataColumn
            Get
                Return dcPrgTipoDichCNM
            End Get
        End Property

        Public ReadOnly Property FisDivColumn() As DataColumn
            Get
                Return dcFisDiv
            End Get
        End Property

        Public ReadOnly Property CodFisColumn() As DataColumn
            Get
                Return dcCodFis
            End Get
        End Property

        Public ReadOnly Property ParIvaColumn() As DataColumn
            Get
                Return dcParIva
            End Get
        End Property

        Public ReadOnly Property TelefonoColumn() As DataColumn
            Get
                Return dcTelefono
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As DataColumn
            Get
                Return dcFax
            End Get
        End Property

        Public ReadOnly Property NumRegImpColumn() As DataColumn
            Get
                Return dcNumRegImp
            End Get
        End Property

        Public ReadOnly Property AliIresColumn() As DataColumn
            Get
                Return dcAliIres
            End Get
        End Property

        Public ReadOnly Property AliIrapColumn() As DataColumn
            Get
                Return dcAliIrap
            End Get
        End Property

        Public ReadOnly Property CognomeColumn() As DataColumn
            Get
                Return dcCognome
            End Get
        End Property

        Public ReadOnly Property NomeColumn() As DataColumn
            Get
                Return dcNome
            End Get
        End Property

        Public ReadOnly Property CittadColumn() As DataColumn
            Get
                Return dcCittad
            End Get
        End Property

        Public ReadOnly Property DatNasColumn() As DataColumn
            Get
                Return dcDatNas
            End Get
        End Property

        Public ReadOnly Property SessoColumn() As DataColumn
            Get
                Return dcSesso
            End Get
        End Property

        Public ReadOnly Property CodComNasColumn() As DataColumn
            Get
                Return dcCodComNas
            End Get
        End Property

        Public ReadOnly Property ComNasColumn() As DataColumn
            Get
                Return dcComNas
            End Get
        End Property

        Public ReadOnly Property ProNasColumn() As DataColumn
            Get
                Return dcProNas
            End Get
        End Property

        Public ReadOnly Property SiglaColumn() As DataColumn
            Get
                Return dcSigla
            End Get
        End Property

        Public ReadOnly Property StaEstColumn() As DataColumn
            Get
                Return dcStaEst
            End Get
        End Property

        Public ReadOnly Property CodEstColumn() As DataColumn
            Get
                Return dcCodEst
            End Get
        End Property

        Public ReadOnly Property FisEstColumn() As DataColumn
            Get
                Return dcFisEst
            End Get
        End Property

        Public ReadOnly Property RagSocColumn() As DataColumn
            Get
                Return dcRagSoc
            End Get
        End Property

        Public ReadOnly Property CodComFisColumn() As DataColumn
            Get
                Return dcCodComFis
            End Get
        End Property

        Public ReadOnly Property ComFisColumn() As DataColumn
            Get
                Return dcComFis
            End Get
        End Property

        Public ReadOnly Property ProFisColumn() As DataColumn
            Get
                Return dcProFis
            End Get
        End Property

        Public ReadOnly Property IndFisColumn() As DataColumn
            Get
                Return dcIndFis
            End Get
        End Property

        Public ReadOnly Property CapFisColumn() As DataColumn
            Get
                Return dcCapFis
            End Get
        End Property

        Public ReadOnly Property CodComForColumn() As DataColumn
            Get
                Return dcCodComFor
            End Get
        End Property

        Public ReadOnly Property ComForColumn() As DataColumn
            Get
                Return dcComFor
            End Get
        End Property

        Public ReadOnly Property ProForColumn() As DataColumn
            Get
                Return dcProFor
            End Get
        End Property

        Public ReadOnly Property IndForColumn() As DataColumn
            Get
                Return dcIndFor
            End Get
        End Property

        Public ReadOnly Property CapForColumn() As DataColumn
            Get
                Return dcCapFor
            End Get
        End Property

        Public ReadOnly Property RifConvColumn() As DataColumn
            Get
                Return dcRifConv
            End Get
        End Property

        Public ReadOnly Property CalcAliIresColumn() As DataColumn
            Get
                Return dcCalcAliIres
            End Get
        End Property

        Public ReadOnly Property IRES_2_1Column() As DataColumn
            Get
                Return dcIRES_2_1
            End Get
        End Property

        Public ReadOnly Property IRES_2_2Column() As DataColumn
            Get
                Return dcIRES_2_2
            End Get
        End Property

        Public ReadOnly Property IRES_2_3Column() As DataColumn
            Get
                Return dcIRES_2_3
            End Get
        End Property

        Public ReadOnly Property IRES_2_4Column() As DataColumn
            Get
                Return dcIRES_2_4
            End Get
        End Property

        Public ReadOnly Property IRES_2_5Column() As DataColumn
            Get
                Return dcIRES_2_5
            End Get
        End Property

        Public ReadOnly Property IRES_2_6Column() As DataColumn
            Get
                Return dcIRES_2_6
            End Get
        End Property

        Public ReadOnly Property IRES_1_1Column() As DataColumn
            Get
                Return dcIRES_1_1
            End Get
        End Property

        Public ReadOnly Property IRES_1_2Column() As DataColumn
            Get
                Return dcIRES_1_2
            End Get
        End Property

        Public ReadOnly Property IRES_1_3Column() As DataColumn
            Get
                Return dcIRES_1_3
            End Get
        End Property

        Public ReadOnly Property IRES_1_4Column() As DataColumn
            Get
                Return dcIRES_1_4
            End Get
        End Property

        Public ReadOnly Property IRES_1_5Column() As DataColumn
            Get
                Return dcIRES_1_5
            End Get
        End Property

        Public ReadOnly Property IRES_1_6Column() As DataColumn
            Get
                Return dcIRES_1_6
            End Get
        End Property

        Public ReadOnly Property CalcAliIrapColumn() As DataColumn
            Get
                Return dcCalcAliIrap
            End Get
        End Property

        Public ReadOnly Property Ali_2_1Column() As DataColumn
            Get
                Return dcAli_2_1
            End Get
        End Property

        Public ReadOnly Property Ali_2_2Column() As DataColumn
            Get
                Return dcAli_2_2
            End Get
        End Property

        Public ReadOnly Property Ali_2_3Column() As DataColumn
            Get
                Return dcAli_2_3
            End Get
        End Property

        Public ReadOnly Property Ali_2_4Column() As DataColumn
            Get
                Return dcAli_2_4
            End Get
        End Property

        Public ReadOnly Property Ali_2_5Column() As DataColumn
            Get
                Return dcAli_2_5
            End Get
        End Property

        Public ReadOnly Property Ali_2_6Column() As DataColumn
            Get
                Return dcAli_2_6
            End Get
        End Property

        Public ReadOnly Property Ali_1_1Column() As DataColumn
            Get
                Return dcAli_1_1
            End Get
        End Property

        Public ReadOnly Property Ali_1_2Column() As DataColumn
            Get
                Return dcAli_1_2
            End Get
        End Property

        Public ReadOnly Property Ali_1_3Column() As DataColumn
            Get
                Return dcAli_1_3
            End Get
        End Property

        Public ReadOnly Property Ali_1_4Column() As DataColumn
            Get
                Return dcAli_1_4
            End Get
        End Property

        Public ReadOnly Property Ali_1_5Column() As DataColumn
            Get
                Return dcAli_1_5
            End Get
        End Property

        Public ReadOnly Property Ali_1_6Column() As DataColumn
            Get
                Return dcAli_1_6
            End Get
        End Property

        Public ReadOnly Property LiqFallColumn() As DataColumn
            Get
                Return dcLiqFall
            End Get
        End Property

        Public ReadOnly Property CodifColumn() As DataColumn
            Get
                Return dcCodif
            End Get
        End Property

        Public ReadOnly Property DesAtColumn() As DataColumn
            Get
                Return dcDesAt
            End Get
        End Property

        Public ReadOnly Property TassazioneColumn() As DataColumn
            Get
                Return dcTassazione
            End Get
        End Property

        Public ReadOnly Property TrasparenzaColumn() As DataColumn
            Get
                Return dcTrasparenza
            End Get
        End Property

        Public ReadOnly Property GeneraScContColumn() As DataColumn
            Get
                Return dcGeneraScCont
            End Get
        End Property

        Public ReadOnly Property TassConsColumn() As DataColumn
            Get
                Return dcTassCons
            End Get
        End Property

        Public ReadOnly Property TrustColumn() As DataColumn
            Get
                Return dcTrust
            End Get
        End Property

        Public ReadOnly Property RegimeSIIQColumn() As DataColumn
            Get
                Return dcRegimeSIIQ
            End Get
        End Property

        Public ReadOnly Property FlagIAnnoFiscColumn() As DataColumn
            Get
                Return dcFlagIAnnoFisc
            End Get
        End Property

        Public ReadOnly Property FlagIAnnoDedColumn() As DataColumn
            Get
                Return dcFlagIAnnoDed
            End Get
        End Property

        Public ReadOnly Property RicStoricoColumn() As DataColumn
            Get
                Return dcRicStorico
            End Get
        End Property

        Public ReadOnly Property CalcIresColumn() As DataColumn
            Get
                Return dcCalcIres
            End Get
        End Property

        Public ReadOnly Property CalcIrapColumn() As DataColumn
            Get
                Return dcCalcIrap
            End Get
        End Property

        Public ReadOnly Property EMailColumn() As DataColumn
            Get
                Return dcEMail
            End Get
        End Property

        Public ReadOnly Property NonInviareMailColumn() As DataColumn
            Get
                Return dcNonInviareMail
            End Get
        End Property

        Public ReadOnly Property MailInviataColumn() As DataColumn
            Get
                Return dcMailInviata
            End Get
        End Property

        Public ReadOnly Property AttCessColumn() As DataColumn
            Get
                Return dcAttCess
            End Get
        End Property

        Public ReadOnly Property CodRegColumn() As DataColumn
            Get
                Return dcCodReg
            End Get
        End Property

        Public ReadOnly Property CodAttColumn() As DataColumn
            Get
                Return dcCodAtt
            End Get
        End Property

        Public ReadOnly Property DesAttColumn() As DataColumn
            Get
                Return dcDesAtt
            End Get
        End Property

        Public ReadOnly Property TipoContColumn() As DataColumn
            Get
                Return dcTipoCont
            End Get
        End Property

        Public ReadOnly Property ImpConColumn() As DataColumn
            Get
                Return dcImpCon
            End Get
        End Property

        Public ReadOnly Property StatoDivColumn() As DataColumn
            Get
                Return dcStatoDiv
            End Get
        End Property

        Public ReadOnly Property StatoPFColumn() As DataColumn
            Get
                Return dcStatoPF
            End Get
        End Property

        Public ReadOnly Property RegioneColumn() As DataColumn
            Get
                Return dcRegione
            End Get
        End Property

        Public ReadOnly Property CalcDispIrapColumn() As DataColumn
            Get
                Return dcCalcDispIrap
            End Get
        End Property

        Public ReadOnly Property CodSogColumn() As DataColumn
            Get
                Return dcCodSog
            End Get
        End Property

        Public ReadOnly Property DispIrapColumn() As DataColumn
            Get
                Return dcDispIrap
            End Get
        End Property

        Public ReadOnly Property SituazColumn() As DataColumn
            Get
                Return dcSituaz
            End Get
        End Property

        Public ReadOnly Property NaturaColumn() As DataColumn
            Get
                Return dcNatura
            End Get
        End Property

        Public ReadOnly Property CodRegOldColumn() As DataColumn
            Get
                Return dcCodRegOld
            End Get
        End Property

        Public ReadOnly Property RegioneOldColumn() As DataColumn
            Get
                Return dcRegioneOld
            End Get
        End Property

        Public ReadOnly Property ImpConOldColumn() As DataColumn
            Get
                Return dcImpConOld
            End Get
        End Property

        Public ReadOnly Property CodAttOldColumn() As DataColumn
            Get
                Return dcCodAttOld
            End Get
        End Property

        Public ReadOnly Property DesAttOldColumn() As DataColumn
            Get
                Return dcDesAttOld
            End Get
        End Property

        Public ReadOnly Property CalcDispIrapOldColumn() As DataColumn
            Get
                Return dcCalcDispIrapOld
            End Get
        End Property

        Public ReadOnly Property CodSogOldColumn() As DataColumn
            Get
                Return dcCodSogOld
            End Get
        End Property

        Public ReadOnly Property DispIrapOldColumn() As DataColumn
            Get
                Return dcDispIrapOld
            End Get
        End Property

        Public ReadOnly Property EditCampiColColumn() As DataColumn
            Get
                Return dcEditCampiCol
            End Get
        End Property

        Public ReadOnly Property VariazioneCodFisColumn() As DataColumn
            Get
                Return dcVariazioneCodFis
            End Get
        End Property

        Public ReadOnly Property StatoDivPostColumn() As DataColumn
            Get
                Return dcStatoDivPost
            End Get
        End Property

        Public ReadOnly Property SocInCorsoColumn() As DataColumn
            Get
                Return dcSocInCorso
            End Get
        End Property

        Public ReadOnly Property MaggiorazioneIresColumn() As DataColumn
            Get
                Return dcMaggiorazioneIres
            End Get
        End Property

        Public ReadOnly Property MaggiIresAnnoPrecColumn() As DataColumn
            Get
                Return dcMaggiIresAnnoPrec
            End Get
        End Property

        Public ReadOnly Property CollImmobiliDisColumn() As DataColumn
            Get
                Return dcCollImmobiliDis
            End Get
        End Property

        Public ReadOnly Property MailInviataRiepColumn() As DataColumn
            Get
                Return dcMailInviataRiep
            End Get
        End Property

        Public ReadOnly Property NonResidenteColumn() As DataColumn
            Get
                Return dcNonResidente
            End Get
        End Property

        Public ReadOnly Property StabOrgColumn() As DataColumn
            Get
                Return dcStabOrg
            End Get
        End Property

        Public ReadOnly Property ImpresaSocialeColumn() As DataColumn
            Get
                Return dcImpresaSociale
            End Get
        End Property

        Public ReadOnly Property CodCafCassFiscColumn() As DataColumn
            Get
                Return dcCodCafCassFisc
            End Get
        End Property

        Public ReadOnly Property AddIRESColumn() As DataColumn
            Get
                Return dcAddIRES
            End Get
        End Property

        Public ReadOnly Property ContMaggColumn() As DataColumn
            Get
                Return dcContMagg
            End Get
        End Property

        Public ReadOnly Property AddIRESNewColumn() As DataColumn
            Get
                Return dcAddIRESNew
            End Get
        End Property

        Public ReadOnly Property NoContPrimaNotaColumn() As DataColumn
            Get
                Return dcNoContPrimaNota
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is the second part of the key used by FindByKey.
        ''' </summary>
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

        ''' <summary>
        ''' Rows.Count also includes rows marked Deleted until AcceptChanges runs, so this can be
        ''' higher than the number of live rows.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index runs over the raw Rows collection, deleted rows included. Reading a field from
        ''' a row returned in the Deleted state throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _IMP_001Row
            Get
                Return CType(MyBase.Rows(index), _IMP_001Row)
            End Get
        End Property

        ''' <summary>
        ''' MyBase.Clone returns a new table of this type with the same schema and no rows. InitVars
        ''' is then run on that new instance so bridator column accessors belong to the clone rather than
        ''' to this table.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _IMP_001DataTable
            cln = CType(MyBase.Clone(), _IMP_001DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The new row is detached: it has this table's schema but is not in Rows, is not seen by
        ''' Count or FindByKey, and is not saved until it is passed to Add_IMP_001Row.
        ''' </summary>
        Public Function New_IMP_001Row() As _IMP_001Row
            Return CType(MyBase.NewRow(), _IMP_001Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted. A
        ''' later update through a data adapter will therefore not send a delete for it.
        ''' </summary>
        Public Sub Remove_IMP_001Row(ByVal row As _IMP_001Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding fails for a row that belongs to another table or is already in this one. While
        ''' constraints are enforced, it also fails for a row whose KeyDic and Sys_NumArc repeat an
        ''' existing key.
        ''' </summary>
        Public Sub Add_IMP_001Row(ByVal row As _IMP_001Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumeration yields DataRow objects in collection order, deleted rows included. A For
        ''' Each over _IMP_001Row works because every row comes from NewRowFromBuilder.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' ADO.NET calls this for every row it builds, whether through NewRow or while loading
        ''' data. That guarantee is what makes the casts to _IMP_001Row in Item, New_IMP_001Row and
        ''' FindByKey succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _IMP_001Row(builder)
        End Function

        ''' <summary>
        ''' ADO.NET uses this type when it creates row arrays for this table. It must match the type
        ''' returned by NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_IMP_001Row)
        End Function

        ''' <summary>
        ''' Rows.Find needs a primary key on this table, and it matches the values by position
        ''' against the key columns. This call therefore depends on the key being KeyDic followed by
        ''' Sys_NumArc, in that order. It returns Nothing when no row matches.
        ''' </summary>
        Public Function FindByKey(ByVal KeyDic As String, ByVal Sys_NumArc As String) As _IMP_001Row
            Return CType(MyBase.Rows.Find(New Object() {KeyDic, Sys_NumArc}), _IMP_001Row)
        End Function
    End Class

	<DebuggerStepThrough()> _
	Partial Public Class _IMP_001Row
		Inherits DataRowBase
		
		''' <summary>
		''' Only this table's row builder constructs rows. The cast fails if the builder's table is
		''' not an _IMP_001DataTable, and the row stays bound to the table that built it.
		''' </summary>
		Friend Sub New(ByVal rb As DataRowBuilder)
			MyBase.New(rb)
			' This is set once here and never changed afterwards, so the cached table is always
			' the one the row was created for.
			dtIMP_001 = CType(Me.Table, _IMP_001DataTable)
		End Sub

        ''' <summary>
        ''' Every accessor reads and writes through the DataColumn of the cached table and passes
        ''' that column's name to the base helpers, so renaming a column in the schema changes the
        ''' name that is passed.
        ''' </summary>
        Public Property FLAG() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.FLAGColumn), Me.dtIMP_001.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.FLAGColumn), Value, Me.dtIMP_001.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.DatVarColumn), Me.dtIMP_001.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.DatVarColumn), Value, Me.dtIMP_001.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.OraVarColumn), Me.dtIMP_001.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.OraVarColumn), Value, Me.dtIMP_001.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.FlagEditColumn), Me.dtIMP_001.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.FlagEditColumn), Value, Me.dtIMP_001.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' KeyDic is the first part of the key used by FindByKey. Changing it on a row already in
        ''' the table changes that row's key, and the change can collide with another row's key
        ''' while constraints are enforced.
        ''' </summary>
        Public Property KeyDic() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.KeyDicColumn), Me.dtIMP_001.KeyDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.KeyDicColumn), Value, Me.dtIMP_001.KeyDicColumn.ColumnName)
            End Set
        End Property

        Public Property KeyRagSoc() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.KeyRagSocColumn), Me.dtIMP_001.KeyRagSocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.KeyRagSocColumn), Value, Me.dtIMP_001.KeyRagSocColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodFis() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.KeyCodFisColumn), Me.dtIMP_001.KeyCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.KeyCodFisColumn), Value, Me.dtIMP_001.KeyCodFisColumn.ColumnName)
            End Set
        End Property

        Public Property SubIns() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.SubInsColumn), Me.dtIMP_001.SubInsColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.SubInsColumn), Value, Me.dtIMP_001.SubInsColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnag() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.CodAnagColumn), Me.dtIMP_001.CodAnagColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.CodAnagColumn), Value, Me.dtIMP_001.CodAnagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The getter has no range check, so values loaded from storage are returned as stored even
        ''' when they fall outside 0 through 5. Only assignment through this setter is checked.
        ''' </summary>
        Public Property TipoDich() As Short
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldShort(Me(Me.dtIMP_001.TipoDichColumn), Me.dtIMP_001.TipoDichColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The allowed values are checked as a substring of "0|1|2|3|4|5", which in
                ' practice accepts only 0 through 5. For example, 4 gives "4" and is found. 6
                ' gives "6" and is not found. 12 gives "12", which is not found because every
                ' digit in the list is separated by a bar. -1 gives "-1", which is also not found.
                ' Adding a value of two or more digits to the list would still make bridator single
                ' digits pass on their own.
                If Not "0|1|2|3|4|5".Contains(Value.ToString) Then
                    ' A rejected value produces a blocking message box instead of an exception.
                    ' Callers get no error back, and code that assigns many rows sees one prompt
                    ' per bad value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich della tabella IMP_001", Value.ToString))
                    ' Leaving here skips SetField, so the column keeps whatever value it held
                    ' before the assignment.
                    Exit Property
                End If

                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.TipoDichColumn), Value, Me.dtIMP_001.TipoDichColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike TipoDich, this setter writes any Short value without checking it.
        ''' </summary>
        Public Property PrgTipoDichRed() As Short
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldShort(Me(Me.dtIMP_001.PrgTipoDichRedColumn), Me.dtIMP_001.PrgTipoDichRedColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.PrgTipoDichRedColumn), Value, Me.dtIMP_001.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property

        Public Property ReddIrap() As Short
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldShort(Me(Me.dtIMP_001.ReddIrapColumn), Me.dtIMP_001.ReddIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.ReddIrapColumn), Value, Me.dtIMP_001.ReddIrapColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichIrap() As Short
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldShort(Me(Me.dtIMP_001.PrgTipoDichIrapColumn), Me.dtIMP_001.PrgTipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.PrgTipoDichIrapColumn), Value, Me.dtIMP_001.PrgTipoDichIrapColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDichSemp770() As Short
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldShort(Me(Me.dtIMP_001.TipoDichSemp770Column), Me.dtIMP_001.TipoDichSemp770Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.TipoDichSemp770Column), Value, Me.dtIMP_001.TipoDichSemp770Column.ColumnName)
            End Set
        End Property

        Public Property CorrIntParz770() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.CorrIntParz770Column), Me.dtIMP_001.CorrIntParz770Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.CorrIntParz770Column), Value, Me.dtIMP_001.CorrIntParz770Column.ColumnName)
            End Set
        End Property

        Public Property TipoDichIrap() As Short
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldShort(Me(Me.dtIMP_001.TipoDichIrapColumn), Me.dtIMP_001.TipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.TipoDichIrapColumn), Value, Me.dtIMP_001.TipoDichIrapColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDichCNM() As Short
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldShort(Me(Me.dtIMP_001.TipoDichCNMColumn), Me.dtIMP_001.TipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.TipoDichCNMColumn), Value, Me.dtIMP_001.TipoDichCNMColumn.ColumnName)
            End Set
        End Property

        Public Property IniPer() As String
            Get
                ' CODICE PREACHIAMATO
                Return Me.GetFieldString(Me(Me.dtIMP_001.IniPerColumn), Me.dtIMP_001.IniPerColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' CODICE PREACHIAMATO
                Me.SetField(Me(Me.dtIMP_001.IniPerColumn), Value, Me.dtIMP_001.IniPerColumn.ColumnName)
            End Set
        End Property
        
    End Class
End Class
