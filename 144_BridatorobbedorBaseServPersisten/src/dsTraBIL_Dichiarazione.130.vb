Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' PeriodoIniSelez, PeriodoFinSelez and SimulazioneSelez share one
        ''' read-convert-write-back pattern and differ only in the column used. A change to one
        ''' should be mirrored in the other two.
        ''' </summary>
        Public Property PeriodoIniSelez() As String
            Get
                Dim dc As DataColumn = dtBIL_088.PeriodoIniSelezColumn
                ' Me(dc) reads the Current version, which a deleted row does not have. The
                ' property therefore cannot be read once the row has been deleted.
                Dim tmp As Object = Me(dc)
                ' GetFieldString gets the raw column value, which may be DBNull, together with
                ' the column name. When this block is copied for another field, dc and the
                ' name passed here must refer to the same column.
                Dim ret As String = GetFieldString(tmp, dtBIL_088.PeriodoIniSelezColumn.ColumnName)
                ' Reading the property also writes the row: tmp is assigned back to the column
                ' after GetFieldString runs. So every read raises the table's ColumnChanging
                ' and ColumnChanged events and goes through the same ReadOnly and constraint
                ' checks as a write.
                Me(dc) = tmp
                Return ret
            End Get
            Set(ByVal value As String)
                Dim dc As DataColumn = dtBIL_088.PeriodoIniSelezColumn
                Dim tmp As Object = Me(dc)
                ' The column receives tmp, not value. What ends up stored is whatever SetField
                ' leaves in tmp, and only the assignment on the next line puts it into the
                ' row.
                SetField(tmp, value, dtBIL_088.PeriodoIniSelezColumn.ColumnName)
                Me(dc) = tmp
            End Set
        End Property
        Public Property PeriodoFinSelez() As String
            Get
                Dim dc As DataColumn = dtBIL_088.PeriodoFinSelezColumn
                Dim tmp As Object = Me(dc)
                Dim ret As String = GetFieldString(tmp, dtBIL_088.PeriodoFinSelezColumn.ColumnName)
                Me(dc) = tmp
                Return ret
            End Get
            Set(ByVal value As String)
                Dim dc As DataColumn = dtBIL_088.PeriodoFinSelezColumn
                Dim tmp As Object = Me(dc)
                SetField(tmp, value, dtBIL_088.PeriodoFinSelezColumn.ColumnName)
                Me(dc) = tmp
            End Set
        End Property
        ''' <summary>
        ''' SimulazioneSelez is exposed as a String, like the period fields, so callers compare
        ''' text rather than a Boolean.
        ''' </summary>
        Public Property SimulazioneSelez() As String
            Get
                Dim dc As DataColumn = dtBIL_088.SimulazioneSelezColumn
                Dim tmp As Object = Me(dc)
                Dim ret As String = GetFieldString(tmp, dtBIL_088.SimulazioneSelezColumn.ColumnName)
                Me(dc) = tmp
                Return ret
            End Get
            Set(ByVal value As String)
                Dim dc As DataColumn = dtBIL_088.SimulazioneSelezColumn
                Dim tmp As Object = Me(dc)
                SetField(tmp, value, dtBIL_088.SimulazioneSelezColumn.ColumnName)
                Me(dc) = tmp
            End Set
        End Property
        ''' <summary>
        ''' The relation is looked up by the name BIL_001BIL_088 on every access. Renaming it in
        ''' the schema breaks both accessors at run time, and the compiler does not report it.
        ''' </summary>
        Public Property _BIL_001RowParent() As _BIL_001Row
            Get
                ' GetParentRow returns Nothing when no row in the parent table matches this
                ' row's key. DirectCast passes Nothing through, so callers must test for
                ' Nothing. A parent row of any type other than _BIL_001Row makes the cast
                ' throw.
                Return DirectCast(GetParentRow(Table.ParentRelations("BIL_001BIL_088")), _BIL_001Row)
            End Get
            Set(ByVal value As _BIL_001Row)
                ' SetParentRow copies the parent's key values into this row's linking columns.
                ' The row passed must belong to the relation's parent table.
                SetParentRow(value, Table.ParentRelations("BIL_001BIL_088"))
            End Set
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _BIL_301DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One DataColumn field per column of table BIL_301. The parameterless constructor
        ''' fills them through InitClass, and the other constructor does not.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcKeyDic As DataColumn
        Private dcKeyRagSoc As DataColumn
        Private dcKeyCodFis As DataColumn
        Private dcTipoSoc As DataColumn
        Private dcParIva As DataColumn
        Private dcCodFis As DataColumn
        Private dcSubIns As DataColumn
        Private dcDenom1 As DataColumn
        ''' <summary>
        ''' Filler01 to Filler22 are split across several runs rather than one block.
        ''' Renumbering or removing one means checking every run.
        ''' </summary>
        Private dcFiller01 As DataColumn
        Private dcReddIrap As DataColumn
        Private dcTipoDich As DataColumn
        Private dcTipoDichIrap As DataColumn
        Private dcTipoDichCNM As DataColumn
        Private dcTipoDichSemp770 As DataColumn
        Private dcCorrIntParz770 As DataColumn
        Private dcImpDal As DataColumn
        Private dcImpAl As DataColumn
        Private dcSimulazione As DataColumn
        Private dcPrgTipoDichCNM As DataColumn
        Private dcPrgTipoDichIrap As DataColumn
        Private dcPrgTipoDichRed As DataColumn
        Private dcDatVarOmn As DataColumn
        Private dcOraVarOmn As DataColumn
        Private dcCodAnag As DataColumn
        Private dcNoGestAnag As DataColumn
        Private dcCodComLeg As DataColumn
        Private dcComLeg As DataColumn
        Private dcProLeg As DataColumn
        Private dcIndLeg As DataColumn
        Private dcCapLeg As DataColumn
        Private dcPreTel As DataColumn
        Private dcNumTel As DataColumn
        Private dcCodPro1 As DataColumn
        Private dcDesPro1 As DataColumn
        Private dcNumRea1 As DataColumn
        Private dcCapSocEuro As DataColumn
        Private dcNumAzioni As DataColumn
        Private dcSotCapitale As DataColumn
        Private dcCapVersEuro As DataColumn
        Private dcComCamCom As DataColumn
        Private dcNomeTrib As DataColumn
        Private dcQuotaBorsa As DataColumn
        Private dcAlboCooperativo As DataColumn
        Private dcSocDir As DataColumn
        Private dcCodiceAtti As DataColumn
        Private dcDescrAtt As DataColumn
        Private dcDenomCapo As DataColumn
        Private dcCodEst As DataColumn
        Private dcEstero As DataColumn
        Private dcIndicazioneXBRL As DataColumn
        Private dcSocLiquida As DataColumn
        Private dcSocUnico As DataColumn
        Private dcFiller02 As DataColumn
        Private dcFiller03 As DataColumn
        Private dcFiller04 As DataColumn
        Private dcFiller05 As DataColumn
        Private dcFiller06 As DataColumn
        Private dcFiller07 As DataColumn
        Private dcFiller08 As DataColumn
        Private dcFiller09 As DataColumn
        Private dcFiller10 As DataColumn
        Private dcFiller11 As DataColumn
        Private dcFiller12 As DataColumn
        Private dcFiller13 As DataColumn
        Private dcFiller14 As DataColumn
        Private dcEMail As DataColumn
        Private dcNonInviareMail As DataColumn
        Private dcTipoAmm As DataColumn
        Private dcDatVarAmm As DataColumn
        Private dcOraVarAmm As DataColumn
        ''' <summary>
        ''' Each person slot repeats one field set: Cogn, Nome and CodAna here, then DatNas,
        ''' CodCom and Com, then CodFis, CodComRes, ComRes, PrRes, CapRes, IndRes, Telefono and
        ''' EMail further down. A column added for one slot is normally needed in every slot.
        ''' </summary>
        Private dcCognAmm As DataColumn
        Private dcNomeAmm As DataColumn
        Private dcCodAnaAmm As DataColumn
        Private dcCognLiq As DataColumn
        Private dcNomeLiq As DataColumn
        Private dcCodAnaLiq As DataColumn
        Private dcCognPres As DataColumn
        Private dcNomePres As DataColumn
        Private dcFirmaDocPDFPres As DataColumn
        Private dcCodAnaPres As DataColumn
        Private dcCognAmmiDel As DataColumn
        Private dcNomeAmmiDel As DataColumn
        Private dcFirmaDocPDFAmmiDel As DataColumn
        Private dcCodAnaAmmiDel As DataColumn
        Private dcCognAmmiDis As DataColumn
        Private dcNomeAmmiDis As DataColumn
        Private dcCodAnaAmmiDis As DataColumn
        ''' <summary>
        ''' The AmmiCon slots run from 1 to 5, and these fields fix that count. A sixth slot
        ''' needs a new field in every group that repeats per slot.
        ''' </summary>
        Private dcCognAmmiCon1 As DataColumn
        Private dcNomeAmmiCon1 As DataColumn
        ''' <summary>
        ''' FirmaDocPDF01 to FirmaDocPDF05 pair by number with AmmiCon1 to AmmiCon5. Each is
        ''' declared inside bridator slot's block.
        ''' </summary>
        Private dcFirmaDocPDF01 As DataColumn
        Private dcCodAnaAmmiCon1 As DataColumn
        Private dcCognAmmiCon2 As DataColumn
        Private dcNomeAmmiCon2 As DataColumn
        Private dcFirmaDocPDF02 As DataColumn
        Private dcCodAnaAmmiCon2 As DataColumn
        Private dcCognAmmiCon3 As DataColumn
        Private dcNomeAmmiCon3 As DataColumn
        Private dcFirmaDocPDF03 As DataColumn
        Private dcCodAnaAmmiCon3 As DataColumn
        Private dcCognAmmiCon4 As DataColumn
        Private dcNomeAmmiCon4 As DataColumn
        Private dcFirmaDocPDF04 As DataColumn
        Private dcCodAnaAmmiCon4 As DataColumn
        Private dcCognAmmiCon5 As DataColumn
        Private dcNomeAmmiCon5 As DataColumn
        Private dcFirmaDocPDF05 As DataColumn
        Private dcCodAnaAmmiCon5 As DataColumn
        Private dcCognPresDual As DataColumn
        Private dcNomePresDual As DataColumn
        Private dcCodAnaPresDual As DataColumn
        Private dcCognColl As DataColumn
        Private dcNomeColl As DataColumn
        Private dcCodAnaColl As DataColumn
        Private dcCognPresComi As DataColumn
        Private dcNomePresComi As DataColumn
        Private dcCodAnaPresComi As DataColumn
        Private dcCognPresCons As DataColumn
        Private dcNomePresCons As DataColumn
        Private dcCodAnaPresCons As DataColumn
        Private dcRevisoCognome As DataColumn
        Private dcRevisoNome As DataColumn
        Private dcCodAnaRev As DataColumn
        Private dcSegreCognome As DataColumn
        Private dcSegreNome As DataColumn
        Private dcModalita As DataColumn
        Private dcCodUfficio As DataColumn
        Private dcSubCodUfficio As DataColumn
        Private dcDesUfficio As DataColumn
        Private dcCodPro2 As DataColumn
        Private dcDesPro2 As DataColumn
        Private dcNumRea2 As DataColumn
        Private dcAutorizzazione As DataColumn
        Private dcDataSottAll As DataColumn
        Private dcCodComSottAll As DataColumn
        Private dcComSottAll As DataColumn
        Private dcDataRegVerb As DataColumn
        Private dcNumRegVerb As DataColumn
        Private dcCodicePratica As DataColumn
        Private dcPagineNI As DataColumn
        Private dcCognPresDir As DataColumn
        Private dcNomePresDir As DataColumn
        Private dcProfCognome As DataColumn
        Private dcProfNome As DataColumn
        Private dcProfCF As DataColumn
        Private dcProfQualifica As DataColumn
        Private dcNumeroAlbo As DataColumn
        Private dcSiglaProvincia As DataColumn
        Private dcDesProvincia As DataColumn
        Private dcCognPresDel As DataColumn
        Private dcNomePresDel As DataColumn
        Private dcConformitaDesNI As DataColumn
        Private dcDichConfCod As DataColumn
        Private dcDichConfNPag As DataColumn
        Private dcConformitaDesVA As DataColumn
        Private dcConformitaDesAA As DataColumn
        Private dcConformitaDesAI As DataColumn
        Private dcConformitaDesXX As DataColumn
        Private dcDenGruppoSoc As DataColumn
        Private dcFiller15 As DataColumn
        Private dcFiller16 As DataColumn
        Private dcFiller17 As DataColumn
        Private dcFiller18 As DataColumn
        Private dcFiller19 As DataColumn
        Private dcFiller20 As DataColumn
        Private dcFiller21 As DataColumn
        Private dcEscludi_NI As DataColumn
        Private dcEscludi_VA As DataColumn
        Private dcEscludi_VP As DataColumn
        Private dcEscludi_AA As DataColumn
        Private dcEscludi_AI As DataColumn
        Private dcDataApproBil As DataColumn
        Private dcQualifica As DataColumn
        Private dcFiller22 As DataColumn
        Private dcCodiceValuta As DataColumn
        ''' <summary>
        ''' The ColleLiqui slots also run from 1 to 5, with their DatNas, CodCom and residence
        ''' fields declared in later runs. Keep the numbering aligned across all of them.
        ''' </summary>
        Private dcCognColleLiqui1 As DataColumn
        Private dcNomeColleLiqui1 As DataColumn
        Private dcCodAnaColleLiqui1 As DataColumn
        Private dcCognColleLiqui2 As DataColumn
        Private dcNomeColleLiqui2 As DataColumn
        Private dcCodAnaColleLiqui2 As DataColumn
        Private dcCognColleLiqui3 As DataColumn
        Private dcNomeColleLiqui3 As DataColumn
        Private dcCodAnaColleLiqui3 As DataColumn
        Private dcCognColleLiqui4 As DataColumn
        Private dcNomeColleLiqui4 As DataColumn
        Private dcCodAnaColleLiqui4 As DataColumn
        Private dcCognColleLiqui5 As DataColumn
        Private dcNomeColleLiqui5 As DataColumn
        Private dcCodAnaColleLiqui5 As DataColumn
        Private dcAziendaDiProva As DataColumn
        ''' <summary>
        ''' FirmaPDFLiqui01 to FirmaPDFLiqui05 pair by number with ColleLiqui1 to ColleLiqui5,
        ''' although they are declared apart from those slots.
        ''' </summary>
        Private dcFirmaPDFLiqui01 As DataColumn
        Private dcFirmaPDFLiqui02 As DataColumn
        Private dcFirmaPDFLiqui03 As DataColumn
        Private dcFirmaPDFLiqui04 As DataColumn
        Private dcFirmaPDFLiqui05 As DataColumn
        Private dcDichConfVANPag As DataColumn
        Private dcDichConfXXNPag As DataColumn
        Private dcDichConfAANPag As DataColumn
        Private dcVar_Data As DataColumn
        Private dcVar_Ora As DataColumn
        Private dcVar_SiglaOp As DataColumn
        Private dcID_Posizione As DataColumn
        Private dcProfCodAnaInt As DataColumn
        Private dcDatNasAmm As DataColumn
        Private dcCodComAmm As DataColumn
        Private dcComAmm As DataColumn
        Private dcDatNasLiq As DataColumn
        Private dcCodComLiq As DataColumn
        Private dcComLiq As DataColumn
        Private dcDatNasColleLiqui1 As DataColumn
        Private dcCodComColleLiqui1 As DataColumn
        Private dcComColleLiqui1 As DataColumn
        Private dcDatNasColleLiqui2 As DataColumn
        Private dcCodComColleLiqui2 As DataColumn
        Private dcComColleLiqui2 As DataColumn
        Private dcDatNasColleLiqui3 As DataColumn
        Private dcCodComColleLiqui3 As DataColumn
        Private dcComColleLiqui3 As DataColumn
        Private dcDatNasColleLiqui4 As DataColumn
        Private dcCodComColleLiqui4 As DataColumn
        Private dcComColleLiqui4 As DataColumn
        Private dcDatNasColleLiqui5 As DataColumn
        Private dcCodComColleLiqui5 As DataColumn
        Private dcComColleLiqui5 As DataColumn
        Private dcDatNasPre As DataColumn
        Private dcCodComPres As DataColumn
        Private dcComPres As DataColumn
        Private dcDatNasAmmDel As DataColumn
        Private dcCodComAmmDel As DataColumn
        Private dcComAmmDel As DataColumn
        Private dcDatNasAmmiDis As DataColumn
        Private dcCodComAmmiDis As DataColumn
        Private dcComAmmiDis As DataColumn
        Private dcDatNasAmmiCon1 As DataColumn
        Private dcCodComAmmiCon1 As DataColumn
        Private dcComAmmiCon1 As DataColumn
        Private dcDatNasAmmiCon2 As DataColumn
        Private dcCodComAmmiCon2 As DataColumn
        Private dcComAmmiCon2 As DataColumn
        Private dcDatNasAmmiCon3 As DataColumn
        Private dcCodComAmmiCon3 As DataColumn
        Private dcComAmmiCon3 As DataColumn
        Private dcDatNasAmmiCon4 As DataColumn
        Private dcCodComAmmiCon4 As DataColumn
        Private dcComAmmiCon4 As DataColumn
        Private dcDatNasAmmiCon5 As DataColumn
        Private dcCodComAmmiCon5 As DataColumn
        Private dcComAmmiCon5 As DataColumn
        Private dcDatNasPresDir As DataColumn
        Private dcCodComPresDir As DataColumn
        Private dcComPresDir As DataColumn
        Private dcDatNasPresDual As DataColumn
        Private dcCodComPresDual As DataColumn
        Private dcComPresDual As DataColumn
        Private dcProfCodComFis As DataColumn
        Private dcProfComFis As DataColumn
        Private dcProfProFis As DataColumn
        Private dcProfIndFis As DataColumn
        Private dcProfCapFis As DataColumn
        Private dcProfPreTel As DataColumn
        Private dcProfNumTel As DataColumn
        Private dcProfEMail As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
        Private dcTelefono As DataColumn
        Private dcProfTelefono As DataColumn
        Private dcCodFisAmm As DataColumn
        Private dcCodComResAmm As DataColumn
        Private dcComResAmm As DataColumn
        Private dcPrResAmm As DataColumn
        Private dcCapResAmm As DataColumn
        Private dcIndResAmm As DataColumn
        Private dcTelefonoAmm As DataColumn
        Private dcEMailAmm As DataColumn
        Private dcCodFisLiq As DataColumn
        Private dcCodComResLiq As DataColumn
        Private dcComResLiq As DataColumn
        Private dcPrResLiq As DataColumn
        Private dcCapResLiq As DataColumn
        Private dcIndResLiq As DataColumn
        Private dcTelefonoLiq As DataColumn
        Private dcEMailLiq As DataColumn
        Private dcCodFisColleLiqui1 As DataColumn
        Private dcCodComResColleLiqui1 As DataColumn
        Private dcComResColleLiqui1 As DataColumn
        Private dcPrResColleLiqui1 As DataColumn
        Private dcCapResColleLiqui1 As DataColumn
        Private dcIndResColleLiqui1 As DataColumn
        Private dcTelefonoColleLiqui1 As DataColumn
        Private dcEMailColleLiqui1 As DataColumn
        Private dcCodFisColleLiqui2 As DataColumn
        Private dcCodComResColleLiqui2 As DataColumn
        Private dcComResColleLiqui2 As DataColumn
        Private dcPrResColleLiqui2 As DataColumn
        Private dcCapResColleLiqui2 As DataColumn
        Private dcIndResColleLiqui2 As DataColumn
        Private dcTelefonoColleLiqui2 As DataColumn
        Private dcEMailColleLiqui2 As DataColumn
        Private dcCodFisColleLiqui3 As DataColumn
        Private dcCodComResColleLiqui3 As DataColumn
        Private dcComResColleLiqui3 As DataColumn
        Private dcPrResColleLiqui3 As DataColumn
        Private dcCapResColleLiqui3 As DataColumn
        Private dcIndResColleLiqui3 As DataColumn
        Private dcTelefonoColleLiqui3 As DataColumn
        Private dcEMailColleLiqui3 As DataColumn
        Private dcCodFisColleLiqui4 As DataColumn
        Private dcCodComResColleLiqui4 As DataColumn
        Private dcComResColleLiqui4 As DataColumn
        Private dcPrResColleLiqui4 As DataColumn
        Private dcCapResColleLiqui4 As DataColumn
        Private dcIndResColleLiqui4 As DataColumn
        Private dcTelefonoColleLiqui4 As DataColumn
        Private dcEMailColleLiqui4 As DataColumn
        Private dcCodFisColleLiqui5 As DataColumn
        Private dcCodComResColleLiqui5 As DataColumn
        Private dcComResColleLiqui5 As DataColumn
        Private dcPrResColleLiqui5 As DataColumn
        Private dcCapResColleLiqui5 As DataColumn
        Private dcIndResColleLiqui5 As DataColumn
        Private dcTelefonoColleLiqui5 As DataColumn
        Private dcEMailColleLiqui5 As DataColumn
        Private dcCodFisPres As DataColumn
        Private dcCodComResPres As DataColumn
        Private dcComResPres As DataColumn
        Private dcPrResPres As DataColumn
        Private dcCapResPres As DataColumn
        Private dcIndResPres As DataColumn
        Private dcTelefonoPres As DataColumn
        Private dcEMailPres As DataColumn
        Private dcCodFisAmmiDel As DataColumn
        Private dcCodComResAmmiDel As DataColumn
        Private dcComResAmmiDel As DataColumn
        Private dcPrResAmmiDel As DataColumn
        Private dcCapResAmmiDel As DataColumn
        Private dcIndResAmmiDel As DataColumn
        Private dcTelefonoAmmiDel As DataColumn
        Private dcEMailAmmiDel As DataColumn
        Private dcCodFisAmmiDis As DataColumn
        Private dcCodComResAmmiDis As DataColumn
        Private dcComResAmmiDis As DataColumn
        Private dcPrResAmmiDis As DataColumn
        Private dcCapResAmmiDis As DataColumn
        Private dcIndResAmmiDis As DataColumn
        Private dcTelefonoAmmiDis As DataColumn
        Private dcEMailAmmiDis As DataColumn
        Private dcCodFisAmmiCon1 As DataColumn
        Private dcCodComResAmmiCon1 As DataColumn
        Private dcComResAmmiCon1 As DataColumn
        Private dcPrResAmmiCon1 As DataColumn
        Private dcCapResAmmiCon1 As DataColumn
        Private dcIndResAmmiCon1 As DataColumn
        Private dcTelefonoAmmiCon1 As DataColumn
        Private dcEMailAmmiCon1 As DataColumn
        Private dcCodFisAmmiCon2 As DataColumn
        Private dcCodComResAmmiCon2 As DataColumn
        Private dcComResAmmiCon2 As DataColumn
        Private dcPrResAmmiCon2 As DataColumn
        Private dcCapResAmmiCon2 As DataColumn
        Private dcIndResAmmiCon2 As DataColumn
        Private dcTelefonoAmmiCon2 As DataColumn
        Private dcEMailAmmiCon2 As DataColumn
        Private dcCodFisAmmiCon3 As DataColumn
        Private dcCodComResAmmiCon3 As DataColumn
        Private dcComResAmmiCon3 As DataColumn
        Private dcPrResAmmiCon3 As DataColumn
        Private dcCapResAmmiCon3 As DataColumn
        Private dcIndResAmmiCon3 As DataColumn
        Private dcTelefonoAmmiCon3 As DataColumn
        Private dcEMailAmmiCon3 As DataColumn
        Private dcCodFisAmmiCon4 As DataColumn
        Private dcCodComResAmmiCon4 As DataColumn
        Private dcComResAmmiCon4 As DataColumn
        Private dcPrResAmmiCon4 As DataColumn
        Private dcCapResAmmiCon4 As DataColumn
        Private dcIndResAmmiCon4 As DataColumn
        Private dcTelefonoAmmiCon4 As DataColumn
        Private dcEMailAmmiCon4 As DataColumn
        Private dcCodFisAmmiCon5 As DataColumn
        Private dcCodComResAmmiCon5 As DataColumn
        Private dcComResAmmiCon5 As DataColumn
        Private dcPrResAmmiCon5 As DataColumn
        Private dcCapResAmmiCon5 As DataColumn
        Private dcIndResAmmiCon5 As DataColumn
        Private dcTelefonoAmmiCon5 As DataColumn
        Private dcEMailAmmiCon5 As DataColumn
        Private dcCodFisPresDir As DataColumn
        Private dcCodComResPresDir As DataColumn
        Private dcComResPresDir As DataColumn
        Private dcPrResPresDir As DataColumn
        Private dcCapResPresDir As DataColumn
        Private dcIndResPresDir As DataColumn
        Private dcTelefonoPresDir As DataColumn
        Private dcEMailPresDir As DataColumn
        Private dcCodFisPresDel As DataColumn
        Private dcCodComResPresDel As DataColumn
        Private dcComResPresDel As DataColumn
        Private dcPrResPresDel As DataColumn
        Private dcCapResPresDel As DataColumn
        Private dcIndResPresDel As DataColumn
        Private dcTelefonoPresDel As DataColumn
        Private dcEMailPresDel As DataColumn
        Private dcInsManProf As DataColumn
        Private dcDataUltimoPeriodo As DataColumn

        ''' <summary>
        ''' The table name BIL_301 is fixed here, and InitClass builds the columns before the
        ''' settings below are assigned.
        ''' </summary>
        Friend Sub New()
            MyBase.New("BIL_301")
            InitClass()
            ' NomeDatabase, YearForDbUnico, Schema, OrdineAggiornamento and ProgramNs are set
            ' identically in both constructors. A table built through either path must carry
            ' the same values, so edit both together.
            Me.NomeDatabase = "BNSTUDIO"
            Me.YearForDbUnico = "0000"
            Me.Schema = ""
            Me.OrdineAggiornamento = 5
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' This constructor takes only the TableName of the given table. It copies no columns
        ''' or rows and does not call InitClass, so the column fields of this class stay Nothing
        ''' after it runs. A Nothing table throws NullReferenceException on table.TableName.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO"
            Me.YearForDbUnico = "0000"
            Me.Schema = ""
            Me.OrdineAggiornamento = 5
            Me.ProgramNs = "obbedor"
        End Sub

    End Class

End Class
