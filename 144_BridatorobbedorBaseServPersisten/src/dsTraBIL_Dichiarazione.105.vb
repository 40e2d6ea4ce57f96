Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _BIL_088DataTable
        Inherits DataTableBase
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' These fields start as Nothing. They are private, so only the other parts of this partial
        ''' class can assign or read them, and using one before it is assigned raises a
        ''' NullReferenceException. The order of these declarations has no effect on the table,
        ''' where column order follows the order in which columns are added to bridator Columns
        ''' collection. A DataColumn can belong to only one DataTable, so each field must refer to a
        ''' column of this table instance.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        ''' <summary>
        ''' DatVar and OraVar form a pair. The same Dat/Ora pattern, with a SiglaOp field added,
        ''' recurs for Arch and AcqBilAgg further down.
        ''' </summary>
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadre As System.Data.DataColumn
        Private dcPronSta As System.Data.DataColumn
        Private dcTipoBil As System.Data.DataColumn
        Private dcSimulazione As System.Data.DataColumn
        Private dcConfronto As System.Data.DataColumn
        Private dcPeriodoCorrenteIni As System.Data.DataColumn
        Private dcPeriodoCorrenteFin As System.Data.DataColumn
        Private dcPeriodoPrecIni1 As System.Data.DataColumn
        Private dcPeriodoPrecFin1 As System.Data.DataColumn
        Private dcConsorzi As System.Data.DataColumn
        Private dcScaricaDettaglio As System.Data.DataColumn
        ''' <summary>
        ''' Filler fields are spread through the declarations, and their numbers do not follow
        ''' declaration order. Nothing in their names ties them to a neighbouring group, so keep
        ''' them when adding or removing columns nearby.
        ''' </summary>
        Private dcFiller01 As System.Data.DataColumn
        Private dcFiller02 As System.Data.DataColumn
        Private dcFiller03 As System.Data.DataColumn
        Private dcFiller04 As System.Data.DataColumn
        ''' <summary>
        ''' Var_DataContab and Var_OraContab form a pair with no matching Var_SiglaOp field.
        ''' Var_DataImp and Var_OraImp are the same kind of pair.
        ''' </summary>
        Private dcVar_DataContab As System.Data.DataColumn
        Private dcVar_OraContab As System.Data.DataColumn
        ''' <summary>
        ''' Var_Data, Var_Ora and Var_SiglaOp form a triplet. The CCIAA fields below repeat it, and
        ''' the Con-suffixed fields (starting with Var_DataCon) repeat both triplets in the same
        ''' order.
        ''' </summary>
        Private dcVar_Data As System.Data.DataColumn
        Private dcVar_Ora As System.Data.DataColumn
        Private dcVar_SiglaOp As System.Data.DataColumn
        Private dcVar_DataCCIAA As System.Data.DataColumn
        Private dcVar_OraCCIAA As System.Data.DataColumn
        Private dcVar_SiglaOpCCIAA As System.Data.DataColumn
        ''' <summary>
        ''' NumPratica, ArcPratica, CompilaS3, CompilaModS and ConfermaSoci each have a twin ending
        ''' in Con, declared after NumPraticaCon. In that block ConfermaSoci comes before
        ''' CompilaModS, the reverse of the order here.
        ''' </summary>
        Private dcNumPratica As System.Data.DataColumn
        Private dcArcPratica As System.Data.DataColumn
        Private dcCompilaS3 As System.Data.DataColumn
        Private dcCompilaModS As System.Data.DataColumn
        Private dcConfermaSoci As System.Data.DataColumn
        Private dcFiller18 As System.Data.DataColumn
        Private dcBarrTracont As System.Data.DataColumn
        Private dcLavDocWordFinito As System.Data.DataColumn
        ''' <summary>
        ''' Each WGen field here names a document kind. Several of those names recur as Mail fields
        ''' below and as Doc fields near the end (for example BilancioWGen, MailBilancio and
        ''' DocBilancio). A WGenCon, CreazioneCon and MailCon set follows further down.
        ''' </summary>
        Private dcBilancioWGen As System.Data.DataColumn
        Private dcSituPatrWGen As System.Data.DataColumn
        Private dcRelaGestWGen As System.Data.DataColumn
        Private dcRelaCollWGen As System.Data.DataColumn
        Private dcRelaReviWGen As System.Data.DataColumn
        Private dcVerbApprWGen As System.Data.DataColumn
        Private dcVerb180gWGen As System.Data.DataColumn
        Private dcVerbNomiWGen As System.Data.DataColumn
        Private dcVerbAsseWGen As System.Data.DataColumn
        Private dcVerbRiunWGen As System.Data.DataColumn
        ''' <summary>
        ''' The Creazione fields parallel the WGen and Mail groups. Not every document kind has an
        ''' entry in all three, so do not assume a Creazione field for each WGen field.
        ''' </summary>
        Private dcCreazioneBil As System.Data.DataColumn
        Private dcCreazioneConsorzi As System.Data.DataColumn
        Private dcCreazioneRelaGest As System.Data.DataColumn
        Private dcCreazioneRelaColl As System.Data.DataColumn
        Private dcCreazioneRelaRevi As System.Data.DataColumn
        Private dcCreazioneVerbale As System.Data.DataColumn
        Private dcCreazioneVerbAppr As System.Data.DataColumn
        Private dcCreazioneVerbDese As System.Data.DataColumn
        Private dcCreazioneNotaDepo As System.Data.DataColumn
        Private dcCreazioneNotaInte As System.Data.DataColumn
        Private dcCreazioneXbrl As System.Data.DataColumn
        ''' <summary>
        ''' The Mail fields run from MailBilancio to MailInviataAnaBil. Their Con twins begin at
        ''' MailBilancioCon, and only some of these names have one.
        ''' </summary>
        Private dcMailBilancio As System.Data.DataColumn
        Private dcMailConsorzi As System.Data.DataColumn
        Private dcMailRelaGest As System.Data.DataColumn
        Private dcMailRelaColl As System.Data.DataColumn
        Private dcMailRevisore As System.Data.DataColumn
        Private dcMailVerbale As System.Data.DataColumn
        Private dcMailVerbAppr As System.Data.DataColumn
        Private dcMailVerbCdA As System.Data.DataColumn
        Private dcMailVerbNomi As System.Data.DataColumn
        Private dcMailVerbDese As System.Data.DataColumn
        Private dcMailNotaDepo As System.Data.DataColumn
        Private dcMailIstanzaXBRL As System.Data.DataColumn
        Private dcMailInviataAnaBil As System.Data.DataColumn
        Private dcTrasTracont As System.Data.DataColumn
        Private dcCoopMutuaPrev As System.Data.DataColumn
        Private dcFiller19 As System.Data.DataColumn
        Private dcCalcBilRicla As System.Data.DataColumn
        Private dcRiclaFinanziario As System.Data.DataColumn
        Private dcCalcRendiconto As System.Data.DataColumn
        Private dcRicalcolo As System.Data.DataColumn
        Private dcAggNotaInt As System.Data.DataColumn
        Private dcUltPagBil As System.Data.DataColumn
        Private dcTrasfSoci As System.Data.DataColumn
        Private dcTrasTracont_Ric As System.Data.DataColumn
        Private dcNumPraticaCon As System.Data.DataColumn
        Private dcArcPraticaCon As System.Data.DataColumn
        Private dcCompilaS3Con As System.Data.DataColumn
        Private dcConfermaSociCon As System.Data.DataColumn
        Private dcCompilaModSCon As System.Data.DataColumn
        Private dcVar_DataCon As System.Data.DataColumn
        Private dcVar_OraCon As System.Data.DataColumn
        Private dcVar_SiglaOpCon As System.Data.DataColumn
        Private dcVar_DataCCIAACon As System.Data.DataColumn
        Private dcVar_OraCCIAACon As System.Data.DataColumn
        Private dcVar_SiglaOpCCIAACon As System.Data.DataColumn
        Private dcLavDocWordFinitoCon As System.Data.DataColumn
        ''' <summary>
        ''' The WGenCon fields pair with the WGen fields above but also include NotaInteWGenCon,
        ''' which has no plain WGen counterpart here.
        ''' </summary>
        Private dcBilancioWGenCon As System.Data.DataColumn
        Private dcNotaInteWGenCon As System.Data.DataColumn
        Private dcRelaGestWGenCon As System.Data.DataColumn
        Private dcRelaCollWGenCon As System.Data.DataColumn
        Private dcRelaReviWGenCon As System.Data.DataColumn
        Private dcVerbApprWGenCon As System.Data.DataColumn
        ''' <summary>
        ''' The Creazione Con fields use shortened names (NotaAlCon, RelaGeCon, RelaCoCon,
        ''' RelaReCon, VerbalCon). Match them to the plain Creazione fields by reading the full
        ''' name, not by string substitution.
        ''' </summary>
        Private dcCreazioneNotaAlCon As System.Data.DataColumn
        Private dcCreazioneRelaGeCon As System.Data.DataColumn
        Private dcCreazioneRelaCoCon As System.Data.DataColumn
        Private dcCreazioneRelaReCon As System.Data.DataColumn
        Private dcCreazioneVerbalCon As System.Data.DataColumn
        Private dcCreazioneXbrlCon As System.Data.DataColumn
        Private dcMailBilancioCon As System.Data.DataColumn
        Private dcMailNotaInteCon As System.Data.DataColumn
        Private dcMailRelaGestCon As System.Data.DataColumn
        Private dcMailRelaCollCon As System.Data.DataColumn
        Private dcMailRevisoreCon As System.Data.DataColumn
        Private dcMailVerbaleCon As System.Data.DataColumn
        Private dcMailIstanzaXBRLCon As System.Data.DataColumn
        ''' <summary>
        ''' CodicePratica and CodicePraticaCon sit apart from the NumPratica and ArcPratica fields,
        ''' although they share the same Con naming.
        ''' </summary>
        Private dcCodicePratica As System.Data.DataColumn
        Private dcCodicePraticaCon As System.Data.DataColumn
        ''' <summary>
        ''' These consolidated-options fields end in _Cons, while others use Con or a C before the
        ''' underscore. Lookups that build field or column names from a suffix must use the exact
        ''' spelling of each one.
        ''' </summary>
        Private dcTipoNota_Cons As System.Data.DataColumn
        Private dcCoopMutuaPrev_Cons As System.Data.DataColumn
        Private dcFiller05 As System.Data.DataColumn
        Private dcFiller06 As System.Data.DataColumn
        Private dcInseRendiFin_Cons As System.Data.DataColumn
        Private dcInseAnaReddi_Cons As System.Data.DataColumn
        Private dcAggNotaIntCons As System.Data.DataColumn
        Private dcAllegatiWGenCon As System.Data.DataColumn
        Private dcCreazioneAllegaCon As System.Data.DataColumn
        Private dcMailAllegatiCon As System.Data.DataColumn
        Private dcNewPerImpoXBRL As System.Data.DataColumn
        Private dcNewPerImpoXBRL_Cons As System.Data.DataColumn
        Private dcVar_DataImp As System.Data.DataColumn
        Private dcVar_OraImp As System.Data.DataColumn
        Private dcTraCont As System.Data.DataColumn
        ''' <summary>
        ''' The two checklist subjects, TraCont and TraImp, each have three fields: Yes, No and
        ''' UnNec.
        ''' </summary>
        Private dcChkLst_TraContYes As System.Data.DataColumn
        Private dcChkLst_TraContNo As System.Data.DataColumn
        Private dcChkLst_TraContUnNec As System.Data.DataColumn
        Private dcChkLst_TraImpYes As System.Data.DataColumn
        Private dcChkLst_TraImpNo As System.Data.DataColumn
        Private dcChkLst_TraImpUnNec As System.Data.DataColumn
        ''' <summary>
        ''' BilValutaWGen and MailBilValuta have Con twins right below them. DocBilValuta is
        ''' declared near the end with the other Doc fields.
        ''' </summary>
        Private dcBilValutaWGen As System.Data.DataColumn
        Private dcMailBilValuta As System.Data.DataColumn
        Private dcBilValutaWGenCon As System.Data.DataColumn
        Private dcMailBilValutaCon As System.Data.DataColumn
        ''' <summary>
        ''' LinguaStp and CodiceValutaStp each have a Con twin. LinguaDocumenti, declared further
        ''' down, is a separate field.
        ''' </summary>
        Private dcLinguaStp As System.Data.DataColumn
        Private dcCodiceValutaStp As System.Data.DataColumn
        Private dcLinguaStpCon As System.Data.DataColumn
        Private dcCodiceValutaStpCon As System.Data.DataColumn
        Private dcRiservaConvCon As System.Data.DataColumn
        Private dcDifferenzaConv As System.Data.DataColumn
        Private dcUtilePerditaIMP As System.Data.DataColumn
        Private dcMancataQuadratura As System.Data.DataColumn
        Private dcFiller07 As System.Data.DataColumn
        Private dcFiller08 As System.Data.DataColumn
        Private dcFiller09 As System.Data.DataColumn
        Private dcFiller10 As System.Data.DataColumn
        Private dcSchemaNotaInte As System.Data.DataColumn
        Private dcCompBilOrd As System.Data.DataColumn
        Private dcXBRLSenzaImporti As System.Data.DataColumn
        Private dcXBRLConDichConf As System.Data.DataColumn
        Private dcMetodoRendiconto As System.Data.DataColumn
        ''' <summary>
        ''' TassoUtilizzata has a Con twin. So do MetodoRendiconto (MetodoRendicontoCon, declared
        ''' next to MessaggiCons) and RendComp283 (RendComp283Con).
        ''' </summary>
        Private dcTassoUtilizzata As System.Data.DataColumn
        Private dcTassoUtilizzataCon As System.Data.DataColumn
        Private dcGenXBRLConConf As System.Data.DataColumn
        Private dcEscludiBilancio As System.Data.DataColumn
        Private dcFormatoFile As System.Data.DataColumn
        Private dcMailXbrlDoc As System.Data.DataColumn
        ''' <summary>
        ''' Messaggi has a consolidated counterpart, MessaggiCons, declared after the BilC_N block.
        ''' </summary>
        Private dcMessaggi As System.Data.DataColumn
        Private dcStartUp As System.Data.DataColumn
        ''' <summary>
        ''' Rich_N opens a group whose suffixes run in a non-numeric order (N01, N02, N03, N96, N98,
        ''' N04, N06, N05, ...). Comp_N and Erro_N repeat that list in the same order. Each of the
        ''' three groups has one Filler field directly after bridator N01 entry (Filler11, Filler12 and
        ''' Filler13). Suffixes N29, N48, N49, N71, N99 and NA1 to NA5 are not in these blocks; they
        ''' are declared further down as Rich/Comp/Erro triplets. A new suffix therefore has to be
        ''' added to every group that carries it, wherever that group is declared.
        ''' </summary>
        Private dcRich_N01 As System.Data.DataColumn
        Private dcFiller11 As System.Data.DataColumn
        Private dcRich_N02 As System.Data.DataColumn
        Private dcRich_N03 As System.Data.DataColumn
        Private dcRich_N96 As System.Data.DataColumn
        Private dcRich_N98 As System.Data.DataColumn
        Private dcRich_N04 As System.Data.DataColumn
        Private dcRich_N06 As System.Data.DataColumn
        Private dcRich_N05 As System.Data.DataColumn
        Private dcRich_N07 As System.Data.DataColumn
        Private dcRich_N08 As System.Data.DataColumn
        Private dcRich_N09 As System.Data.DataColumn
        Private dcRich_N10 As System.Data.DataColumn
        Private dcRich_N11 As System.Data.DataColumn
        Private dcRich_N12 As System.Data.DataColumn
        Private dcRich_N13 As System.Data.DataColumn
        Private dcRich_N14 As System.Data.DataColumn
        Private dcRich_N15 As System.Data.DataColumn
        Private dcRich_N16 As System.Data.DataColumn
        Private dcRich_N17 As System.Data.DataColumn
        Private dcRich_N18 As System.Data.DataColumn
        Private dcRich_N85 As System.Data.DataColumn
        Private dcRich_N19 As System.Data.DataColumn
        Private dcRich_N20 As System.Data.DataColumn
        Private dcRich_N21 As System.Data.DataColumn
        Private dcRich_N22 As System.Data.DataColumn
        Private dcRich_N23 As System.Data.DataColumn
        Private dcRich_N24 As System.Data.DataColumn
        Private dcRich_N25 As System.Data.DataColumn
        Private dcRich_N26 As System.Data.DataColumn
        Private dcRich_N65 As System.Data.DataColumn
        Private dcRich_N92 As System.Data.DataColumn
        Private dcRich_N27 As System.Data.DataColumn
        Private dcRich_N90 As System.Data.DataColumn
        Private dcRich_N28 As System.Data.DataColumn
        Private dcRich_N30 As System.Data.DataColumn
        Private dcRich_N31 As System.Data.DataColumn
        Private dcRich_N32 As System.Data.DataColumn
        Private dcRich_N33 As System.Data.DataColumn
        Private dcRich_N34 As System.Data.DataColumn
        Private dcRich_N35 As System.Data.DataColumn
        Private dcRich_N69 As System.Data.DataColumn
        Private dcRich_N36 As System.Data.DataColumn
        Private dcRich_N37 As System.Data.DataColumn
        Private dcRich_N38 As System.Data.DataColumn
        Private dcRich_N39 As System.Data.DataColumn
        Private dcRich_N40 As System.Data.DataColumn
        Private dcRich_N41 As System.Data.DataColumn
        Private dcRich_N42 As System.Data.DataColumn
        Private dcRich_N43 As System.Data.DataColumn
        Private dcRich_N44 As System.Data.DataColumn
        Private dcRich_N45 As System.Data.DataColumn
        Private dcRich_N46 As System.Data.DataColumn
        Private dcRich_N47 As System.Data.DataColumn
        Private dcRich_N50 As System.Data.DataColumn
        Private dcRich_N51 As System.Data.DataColumn
        Private dcRich_N52 As System.Data.DataColumn
        Private dcRich_N53 As System.Data.DataColumn
        Private dcRich_N54 As System.Data.DataColumn
        Private dcRich_N55 As System.Data.DataColumn
        Private dcRich_N57 As System.Data.DataColumn
        Private dcRich_N58 As System.Data.DataColumn
        Private dcRich_N61 As System.Data.DataColumn
        Private dcRich_N64 As System.Data.DataColumn
        Private dcRich_N66 As System.Data.DataColumn
        Private dcRich_N62 As System.Data.DataColumn
        Private dcRich_N63 As System.Data.DataColumn
        Private dcRich_N67 As System.Data.DataColumn
        Private dcRich_N70 As System.Data.DataColumn
        Private dcRich_N72 As System.Data.DataColumn
        Private dcRich_N73 As System.Data.DataColumn
        Private dcRich_N84 As System.Data.DataColumn
        Private dcRich_N74 As System.Data.DataColumn
        Private dcRich_N75 As System.Data.DataColumn
        Private dcRich_N76 As System.Data.DataColumn
        Private dcRich_N77 As System.Data.DataColumn
        Private dcRich_N78 As System.Data.DataColumn
        Private dcRich_N68 As System.Data.DataColumn
        Private dcRich_N79 As System.Data.DataColumn
        Private dcRich_N97 As System.Data.DataColumn
        Private dcRich_N80 As System.Data.DataColumn
        Private dcRich_N81 As System.Data.DataColumn
        Private dcRich_N82 As System.Data.DataColumn
        Private dcRich_N83 As System.Data.DataColumn
        Private dcComp_N01 As System.Data.DataColumn
        Private dcFiller12 As System.Data.DataColumn
        Private dcComp_N02 As System.Data.DataColumn
        Private dcComp_N03 As System.Data.DataColumn
        Private dcComp_N96 As System.Data.DataColumn
        Private dcComp_N98 As System.Data.DataColumn
        Private dcComp_N04 As System.Data.DataColumn
        Private dcComp_N06 As System.Data.DataColumn
        Private dcComp_N05 As System.Data.DataColumn
        Private dcComp_N07 As System.Data.DataColumn
        Private dcComp_N08 As System.Data.DataColumn
        Private dcComp_N09 As System.Data.DataColumn
        Private dcComp_N10 As System.Data.DataColumn
        Private dcComp_N11 As System.Data.DataColumn
        Private dcComp_N12 As System.Data.DataColumn
        Private dcComp_N13 As System.Data.DataColumn
        Private dcComp_N14 As System.Data.DataColumn
        Private dcComp_N15 As System.Data.DataColumn
        Private dcComp_N16 As System.Data.DataColumn
        Private dcComp_N17 As System.Data.DataColumn
        Private dcComp_N18 As System.Data.DataColumn
        Private dcComp_N85 As System.Data.DataColumn
        Private dcComp_N19 As System.Data.DataColumn
        Private dcComp_N20 As System.Data.DataColumn
        Private dcComp_N21 As System.Data.DataColumn
        Private dcComp_N22 As System.Data.DataColumn
        Private dcComp_N23 As System.Data.DataColumn
        Private dcComp_N24 As System.Data.DataColumn
        Private dcComp_N25 As System.Data.DataColumn
        Private dcComp_N26 As System.Data.DataColumn
        Private dcComp_N65 As System.Data.DataColumn
        Private dcComp_N92 As System.Data.DataColumn
        Private dcComp_N27 As System.Data.DataColumn
        Private dcComp_N90 As System.Data.DataColumn
        Private dcComp_N28 As System.Data.DataColumn
        Private dcComp_N30 As System.Data.DataColumn
        Private dcComp_N31 As System.Data.DataColumn
        Private dcComp_N32 As System.Data.DataColumn
        Private dcComp_N33 As System.Data.DataColumn
        Private dcComp_N34 As System.Data.DataColumn
        Private dcComp_N35 As System.Data.DataColumn
        Private dcComp_N69 As System.Data.DataColumn
        Private dcComp_N36 As System.Data.DataColumn
        Private dcComp_N37 As System.Data.DataColumn
        Private dcComp_N38 As System.Data.DataColumn
        Private dcComp_N39 As System.Data.DataColumn
        Private dcComp_N40 As System.Data.DataColumn
        Private dcComp_N41 As System.Data.DataColumn
        Private dcComp_N42 As System.Data.DataColumn
        Private dcComp_N43 As System.Data.DataColumn
        Private dcComp_N44 As System.Data.DataColumn
        Private dcComp_N45 As System.Data.DataColumn
        Private dcComp_N46 As System.Data.DataColumn
        Private dcComp_N47 As System.Data.DataColumn
        Private dcComp_N50 As System.Data.DataColumn
        Private dcComp_N51 As System.Data.DataColumn
        Private dcComp_N52 As System.Data.DataColumn
        Private dcComp_N53 As System.Data.DataColumn
        Private dcComp_N54 As System.Data.DataColumn
        Private dcComp_N55 As System.Data.DataColumn
        Private dcComp_N57 As System.Data.DataColumn
        Private dcComp_N58 As System.Data.DataColumn
        Private dcComp_N61 As System.Data.DataColumn
        Private dcComp_N64 As System.Data.DataColumn
        Private dcComp_N66 As System.Data.DataColumn
        Private dcComp_N62 As System.Data.DataColumn
        Private dcComp_N63 As System.Data.DataColumn
        Private dcComp_N67 As System.Data.DataColumn
        Private dcComp_N70 As System.Data.DataColumn
        Private dcComp_N72 As System.Data.DataColumn
        Private dcComp_N73 As System.Data.DataColumn
        Private dcComp_N84 As System.Data.DataColumn
        Private dcComp_N74 As System.Data.DataColumn
        Private dcComp_N75 As System.Data.DataColumn
        Private dcComp_N76 As System.Data.DataColumn
        Private dcComp_N77 As System.Data.DataColumn
        Private dcComp_N78 As System.Data.DataColumn
        Private dcComp_N68 As System.Data.DataColumn
        Private dcComp_N79 As System.Data.DataColumn
        Private dcComp_N97 As System.Data.DataColumn
        Private dcComp_N80 As System.Data.DataColumn
        Private dcComp_N81 As System.Data.DataColumn
        Private dcComp_N82 As System.Data.DataColumn
        Private dcComp_N83 As System.Data.DataColumn
        ''' <summary>
        ''' The order B01, B02, B16, B17, B03, B18, B19, B20, B04 to B09, B11 to B15, B10 is
        ''' repeated by Comp_B, RichC_B and CompC_B. Erro_B and ErroC_B use plain numeric order
        ''' instead. Code that pairs these fields by position rather than by suffix would therefore
        ''' match the wrong columns.
        ''' </summary>
        Private dcRich_B01 As System.Data.DataColumn
        Private dcRich_B02 As System.Data.DataColumn
        Private dcRich_B16 As System.Data.DataColumn
        Private dcRich_B17 As System.Data.DataColumn
        Private dcRich_B03 As System.Data.DataColumn
        Private dcRich_B18 As System.Data.DataColumn
        Private dcRich_B19 As System.Data.DataColumn
        Private dcRich_B20 As System.Data.DataColumn
        Private dcRich_B04 As System.Data.DataColumn
        Private dcRich_B05 As System.Data.DataColumn
        Private dcRich_B06 As System.Data.DataColumn
        Private dcRich_B07 As System.Data.DataColumn
        Private dcRich_B08 As System.Data.DataColumn
        Private dcRich_B09 As System.Data.DataColumn
        Private dcRich_B11 As System.Data.DataColumn
        Private dcRich_B12 As System.Data.DataColumn
        Private dcRich_B13 As System.Data.DataColumn
        Private dcRich_B14 As System.Data.DataColumn
        Private dcRich_B15 As System.Data.DataColumn
        Private dcRich_B10 As System.Data.DataColumn
        Private dcComp_B01 As System.Data.DataColumn
        Private dcComp_B02 As System.Data.DataColumn
        Private dcComp_B16 As System.Data.DataColumn
        Private dcComp_B17 As System.Data.DataColumn
        Private dcComp_B03 As System.Data.DataColumn
        Private dcComp_B18 As System.Data.DataColumn
        Private dcComp_B19 As System.Data.DataColumn
        Private dcComp_B20 As System.Data.DataColumn
        Private dcComp_B04 As System.Data.DataColumn
        Private dcComp_B05 As System.Data.DataColumn
        Private dcComp_B06 As System.Data.DataColumn
        Private dcComp_B07 As System.Data.DataColumn
        Private dcComp_B08 As System.Data.DataColumn
        Private dcComp_B09 As System.Data.DataColumn
        Private dcComp_B11 As System.Data.DataColumn
        Private dcComp_B12 As System.Data.DataColumn
        Private dcComp_B13 As System.Data.DataColumn
        Private dcComp_B14 As System.Data.DataColumn
        Private dcComp_B15 As System.Data.DataColumn
        Private dcComp_B10 As System.Data.DataColumn
        Private dcErro_N01 As System.Data.DataColumn
        Private dcFiller13 As System.Data.DataColumn
        Private dcErro_N02 As System.Data.DataColumn
        Private dcErro_N03 As System.Data.DataColumn
        Private dcErro_N96 As System.Data.DataColumn
        Private dcErro_N98 As System.Data.DataColumn
        Private dcErro_N04 As System.Data.DataColumn
        Private dcErro_N06 As System.Data.DataColumn
        Private dcErro_N05 As System.Data.DataColumn
        Private dcErro_N07 As System.Data.DataColumn
        Private dcErro_N08 As System.Data.DataColumn
        Private dcErro_N09 As System.Data.DataColumn
        Private dcErro_N10 As System.Data.DataColumn
        Private dcErro_N11 As System.Data.DataColumn
        Private dcErro_N12 As System.Data.DataColumn
        Private dcErro_N13 As System.Data.DataColumn
        Private dcErro_N14 As System.Data.DataColumn
        Private dcErro_N15 As System.Data.DataColumn
        Private dcErro_N16 As System.Data.DataColumn
        Private dcErro_N17 As System.Data.DataColumn
        Private dcErro_N18 As System.Data.DataColumn
        Private dcErro_N85 As System.Data.DataColumn
        Private dcErro_N19 As System.Data.DataColumn
        Private dcErro_N20 As System.Data.DataColumn
        Private dcErro_N21 As System.Data.DataColumn
        Private dcErro_N22 As System.Data.DataColumn
        Private dcErro_N23 As System.Data.DataColumn
        Private dcErro_N24 As System.Data.DataColumn
        Private dcErro_N25 As System.Data.DataColumn
        Private dcErro_N26 As System.Data.DataColumn
        Private dcErro_N65 As System.Data.DataColumn
        Private dcErro_N92 As System.Data.DataColumn
        Private dcErro_N27 As System.Data.DataColumn
        Private dcErro_N90 As System.Data.DataColumn
        Private dcErro_N28 As System.Data.DataColumn
        Private dcErro_N30 As System.Data.DataColumn
        Private dcErro_N31 As System.Data.DataColumn
        Private dcErro_N32 As System.Data.DataColumn
        Private dcErro_N33 As System.Data.DataColumn
        Private dcErro_N34 As System.Data.DataColumn
        Private dcErro_N35 As System.Data.DataColumn
        Private dcErro_N69 As System.Data.DataColumn
        Private dcErro_N36 As System.Data.DataColumn
        Private dcErro_N37 As System.Data.DataColumn
        Private dcErro_N38 As System.Data.DataColumn
        Private dcErro_N39 As System.Data.DataColumn
        Private dcErro_N40 As System.Data.DataColumn
        Private dcErro_N41 As System.Data.DataColumn
        Private dcErro_N42 As System.Data.DataColumn
        Private dcErro_N43 As System.Data.DataColumn
        Private dcErro_N44 As System.Data.DataColumn
        Private dcErro_N45 As System.Data.DataColumn
        Private dcErro_N46 As System.Data.DataColumn
        Private dcErro_N47 As System.Data.DataColumn
        Private dcErro_N50 As System.Data.DataColumn
        Private dcErro_N51 As System.Data.DataColumn
        Private dcErro_N52 As System.Data.DataColumn
        Private dcErro_N53 As System.Data.DataColumn
        Private dcErro_N54 As System.Data.DataColumn
        Private dcErro_N55 As System.Data.DataColumn
        Private dcErro_N57 As System.Data.DataColumn
        Private dcErro_N58 As System.Data.DataColumn
        Private dcErro_N61 As System.Data.DataColumn
        Private dcErro_N64 As System.Data.DataColumn
        Private dcErro_N66 As System.Data.DataColumn
        Private dcErro_N62 As System.Data.DataColumn
        Private dcErro_N63 As System.Data.DataColumn
        Private dcErro_N67 As System.Data.DataColumn
        Private dcErro_N70 As System.Data.DataColumn
        Private dcErro_N72 As System.Data.DataColumn
        Private dcErro_N73 As System.Data.DataColumn
        Private dcErro_N84 As System.Data.DataColumn
        Private dcErro_N74 As System.Data.DataColumn
        Private dcErro_N75 As System.Data.DataColumn
        Private dcErro_N76 As System.Data.DataColumn
        Private dcErro_N77 As System.Data.DataColumn
        Private dcErro_N78 As System.Data.DataColumn
        Private dcErro_N68 As System.Data.DataColumn
        Private dcErro_N79 As System.Data.DataColumn
        Private dcErro_N97 As System.Data.DataColumn
        Private dcErro_N80 As System.Data.DataColumn
        Private dcErro_N81 As System.Data.DataColumn
        Private dcErro_N82 As System.Data.DataColumn
        Private dcErro_N83 As System.Data.DataColumn
        ''' <summary>
        ''' Bil_N covers only a subset of the Rich_N suffixes, and bridator order does not fully follow
        ''' Rich_N (N34, N69, N35 here against N34, N35, N69 there). Bil_N29 is declared further
        ''' down with the N29 triplet.
        ''' </summary>
        Private dcBil_N03 As System.Data.DataColumn
        Private dcBil_N98 As System.Data.DataColumn
        Private dcBil_N06 As System.Data.DataColumn
        Private dcBil_N08 As System.Data.DataColumn
        Private dcBil_N12 As System.Data.DataColumn
        Private dcBil_N13 As System.Data.DataColumn
        Private dcBil_N14 As System.Data.DataColumn
        Private dcBil_N15 As System.Data.DataColumn
        Private dcBil_N16 As System.Data.DataColumn
        Private dcBil_N20 As System.Data.DataColumn
        Private dcBil_N22 As System.Data.DataColumn
        Private dcBil_N23 As System.Data.DataColumn
        Private dcBil_N26 As System.Data.DataColumn
        Private dcBil_N65 As System.Data.DataColumn
        Private dcBil_N92 As System.Data.DataColumn
        Private dcBil_N27 As System.Data.DataColumn
        Private dcBil_N28 As System.Data.DataColumn
        Private dcBil_N34 As System.Data.DataColumn
        Private dcBil_N69 As System.Data.DataColumn
        Private dcBil_N35 As System.Data.DataColumn
        Private dcBil_N37 As System.Data.DataColumn
        Private dcBil_N38 As System.Data.DataColumn
        Private dcBil_N40 As System.Data.DataColumn
        Private dcBil_N41 As System.Data.DataColumn
        Private dcBil_N42 As System.Data.DataColumn
        Private dcBil_N44 As System.Data.DataColumn
        Private dcBil_N46 As System.Data.DataColumn
        Private dcBil_N52 As System.Data.DataColumn
        Private dcBil_N53 As System.Data.DataColumn
        Private dcBil_N55 As System.Data.DataColumn
        Private dcBil_N64 As System.Data.DataColumn
        Private dcBil_N67 As System.Data.DataColumn
        Private dcRichC_B01 As System.Data.DataColumn
        Private dcRichC_B02 As System.Data.DataColumn
        Private dcRichC_B16 As System.Data.DataColumn
        Private dcRichC_B17 As System.Data.DataColumn
        Private dcRichC_B03 As System.Data.DataColumn
        Private dcRichC_B18 As System.Data.DataColumn
        Private dcRichC_B19 As System.Data.DataColumn
        Private dcRichC_B20 As System.Data.DataColumn
        Private dcRichC_B04 As System.Data.DataColumn
        Private dcRichC_B05 As System.Data.DataColumn
        Private dcRichC_B06 As System.Data.DataColumn
        Private dcRichC_B07 As System.Data.DataColumn
        Private dcRichC_B08 As System.Data.DataColumn
        Private dcRichC_B09 As System.Data.DataColumn
        Private dcRichC_B11 As System.Data.DataColumn
        Private dcRichC_B12 As System.Data.DataColumn
        Private dcRichC_B13 As System.Data.DataColumn
        Private dcRichC_B14 As System.Data.DataColumn
        Private dcRichC_B15 As System.Data.DataColumn
        Private dcRichC_B10 As System.Data.DataColumn
        Private dcCompC_B01 As System.Data.DataColumn
        Private dcCompC_B02 As System.Data.DataColumn
        Private dcCompC_B16 As System.Data.DataColumn
        Private dcCompC_B17 As System.Data.DataColumn
        Private dcCompC_B03 As System.Data.DataColumn
        Private dcCompC_B18 As System.Data.DataColumn
        Private dcCompC_B19 As System.Data.DataColumn
        Private dcCompC_B20 As System.Data.DataColumn
        Private dcCompC_B04 As System.Data.DataColumn
        Private dcCompC_B05 As System.Data.DataColumn
        Private dcCompC_B06 As System.Data.DataColumn
        Private dcCompC_B07 As System.Data.DataColumn
        Private dcCompC_B08 As System.Data.DataColumn
        Private dcCompC_B09 As System.Data.DataColumn
        Private dcCompC_B11 As System.Data.DataColumn
        Private dcCompC_B12 As System.Data.DataColumn
        Private dcCompC_B13 As System.Data.DataColumn
        Private dcCompC_B14 As System.Data.DataColumn
        Private dcCompC_B15 As System.Data.DataColumn
        Private dcCompC_B10 As System.Data.DataColumn
        Private dcRaccordoPdcCee As System.Data.DataColumn
        Private dcScRettiCont As System.Data.DataColumn
        Private dcCodiceProfilo As System.Data.DataColumn
        ''' <summary>
        ''' TipoDoc fields are declared in the order 11, 16, 09, 17, 18, 15, 10, 14. TipoDoc19 is
        ''' declared separately further down.
        ''' </summary>
        Private dcTipoDoc11 As System.Data.DataColumn
        Private dcTipoDoc16 As System.Data.DataColumn
        Private dcTipoDoc09 As System.Data.DataColumn
        Private dcTipoDoc17 As System.Data.DataColumn
        Private dcTipoDoc18 As System.Data.DataColumn
        Private dcTipoDoc15 As System.Data.DataColumn
        Private dcTipoDoc10 As System.Data.DataColumn
        Private dcTipoDoc14 As System.Data.DataColumn
        Private dcFirmaDoc As System.Data.DataColumn
        Private dcLinguaDocumenti As System.Data.DataColumn
        ''' <summary>
        ''' The BilancioOrd, BilancioAbb and BilancioCons flags come before a block of Cons-suffixed
        ''' document fields. FirmaDocCons is the twin of FirmaDoc.
        ''' </summary>
        Private dcBilancioOrd As System.Data.DataColumn
        Private dcBilancioAbb As System.Data.DataColumn
        Private dcBilancioCons As System.Data.DataColumn
        Private dcRelaReviCons As System.Data.DataColumn
        Private dcFiller16 As System.Data.DataColumn
        Private dcRelaColleCons As System.Data.DataColumn
        Private dcTipoDocAlleCons As System.Data.DataColumn
        Private dcRelaGestCons As System.Data.DataColumn
        Private dcVerbApproCons As System.Data.DataColumn
        Private dcFirmaDocCons As System.Data.DataColumn
        Private dcFiller17 As System.Data.DataColumn
        ''' <summary>
        ''' RichC_N uses a subset of the Rich_N suffixes. It also has N87, N88, N89, N91, N59 and
        ''' N60, which no Rich_N field carries. CompC_N and ErroC_N repeat this list in the same
        ''' order. The C-family fields for N19 and N72 are not here; they are declared separately
        ''' further down.
        ''' </summary>
        Private dcRichC_N01 As System.Data.DataColumn
        Private dcRichC_N02 As System.Data.DataColumn
        Private dcRichC_N03 As System.Data.DataColumn
        Private dcRichC_N04 As System.Data.DataColumn
        Private dcRichC_N06 As System.Data.DataColumn
        Private dcRichC_N05 As System.Data.DataColumn
        Private dcRichC_N07 As System.Data.DataColumn
        Private dcRichC_N08 As System.Data.DataColumn
        Private dcRichC_N09 As System.Data.DataColumn
        Private dcRichC_N10 As System.Data.DataColumn
        Private dcRichC_N11 As System.Data.DataColumn
        Private dcRichC_N12 As System.Data.DataColumn
        Private dcRichC_N13 As System.Data.DataColumn
        Private dcRichC_N16 As System.Data.DataColumn
        Private dcRichC_N18 As System.Data.DataColumn
        Private dcRichC_N85 As System.Data.DataColumn
        Private dcRichC_N20 As System.Data.DataColumn
        Private dcRichC_N21 As System.Data.DataColumn
        Private dcRichC_N22 As System.Data.DataColumn
        Private dcRichC_N23 As System.Data.DataColumn
        Private dcRichC_N25 As System.Data.DataColumn
        Private dcRichC_N26 As System.Data.DataColumn
        Private dcRichC_N27 As System.Data.DataColumn
        Private dcRichC_N90 As System.Data.DataColumn
        Private dcRichC_N28 As System.Data.DataColumn
        Private dcRichC_N30 As System.Data.DataColumn
        Private dcRichC_N31 As System.Data.DataColumn
        Private dcRichC_N32 As System.Data.DataColumn
        Private dcRichC_N37 As System.Data.DataColumn
        Private dcRichC_N38 As System.Data.DataColumn
        Private dcRichC_N39 As System.Data.DataColumn
        Private dcRichC_N40 As System.Data.DataColumn
        Private dcRichC_N41 As System.Data.DataColumn
        Private dcRichC_N45 As System.Data.DataColumn
        Private dcRichC_N46 As System.Data.DataColumn
        Private dcRichC_N47 As System.Data.DataColumn
        Private dcRichC_N50 As System.Data.DataColumn
        Private dcRichC_N51 As System.Data.DataColumn
        Private dcRichC_N52 As System.Data.DataColumn
        Private dcRichC_N53 As System.Data.DataColumn
        Private dcRichC_N54 As System.Data.DataColumn
        Private dcRichC_N61 As System.Data.DataColumn
        Private dcRichC_N62 As System.Data.DataColumn
        Private dcRichC_N63 As System.Data.DataColumn
        Private dcRichC_N73 As System.Data.DataColumn
        Private dcRichC_N84 As System.Data.DataColumn
        Private dcRichC_N74 As System.Data.DataColumn
        Private dcRichC_N75 As System.Data.DataColumn
        Private dcRichC_N68 As System.Data.DataColumn
        Private dcRichC_N81 As System.Data.DataColumn
        Private dcRichC_N82 As System.Data.DataColumn
        Private dcRichC_N87 As System.Data.DataColumn
        Private dcRichC_N88 As System.Data.DataColumn
        Private dcRichC_N89 As System.Data.DataColumn
        Private dcRichC_N91 As System.Data.DataColumn
        Private dcRichC_N59 As System.Data.DataColumn
        Private dcRichC_N60 As System.Data.DataColumn
        Private dcCompC_N01 As System.Data.DataColumn
        Private dcCompC_N02 As System.Data.DataColumn
        Private dcCompC_N03 As System.Data.DataColumn
        Private dcCompC_N04 As System.Data.DataColumn
        Private dcCompC_N06 As System.Data.DataColumn
        Private dcCompC_N05 As System.Data.DataColumn
        Private dcCompC_N07 As System.Data.DataColumn
        Private dcCompC_N08 As System.Data.DataColumn
        Private dcCompC_N09 As System.Data.DataColumn
        Private dcCompC_N10 As System.Data.DataColumn
        Private dcCompC_N11 As System.Data.DataColumn
        Private dcCompC_N12 As System.Data.DataColumn
        Private dcCompC_N13 As System.Data.DataColumn
        Private dcCompC_N16 As System.Data.DataColumn
        Private dcCompC_N18 As System.Data.DataColumn
        Private dcCompC_N85 As System.Data.DataColumn
        Private dcCompC_N20 As System.Data.DataColumn
        Private dcCompC_N21 As System.Data.DataColumn
        Private dcCompC_N22 As System.Data.DataColumn
        Private dcCompC_N23 As System.Data.DataColumn
        Private dcCompC_N25 As System.Data.DataColumn
        Private dcCompC_N26 As System.Data.DataColumn
        Private dcCompC_N27 As System.Data.DataColumn
        Private dcCompC_N90 As System.Data.DataColumn
        Private dcCompC_N28 As System.Data.DataColumn
        Private dcCompC_N30 As System.Data.DataColumn
        Private dcCompC_N31 As System.Data.DataColumn
        Private dcCompC_N32 As System.Data.DataColumn
        Private dcCompC_N37 As System.Data.DataColumn
        Private dcCompC_N38 As System.Data.DataColumn
        Private dcCompC_N39 As System.Data.DataColumn
        Private dcCompC_N40 As System.Data.DataColumn
        Private dcCompC_N41 As System.Data.DataColumn
        Private dcCompC_N45 As System.Data.DataColumn
        Private dcCompC_N46 As System.Data.DataColumn
        Private dcCompC_N47 As System.Data.DataColumn
        Private dcCompC_N50 As System.Data.DataColumn
        Private dcCompC_N51 As System.Data.DataColumn
        Private dcCompC_N52 As System.Data.DataColumn
        Private dcCompC_N53 As System.Data.DataColumn
        Private dcCompC_N54 As System.Data.DataColumn
        Private dcCompC_N61 As System.Data.DataColumn
        Private dcCompC_N62 As System.Data.DataColumn
        Private dcCompC_N63 As System.Data.DataColumn
        Private dcCompC_N73 As System.Data.DataColumn
        Private dcCompC_N84 As System.Data.DataColumn
        Private dcCompC_N74 As System.Data.DataColumn
        Private dcCompC_N75 As System.Data.DataColumn
        Private dcCompC_N68 As System.Data.DataColumn
        Private dcCompC_N81 As System.Data.DataColumn
        Private dcCompC_N82 As System.Data.DataColumn
        Private dcCompC_N87 As System.Data.DataColumn
        Private dcCompC_N88 As System.Data.DataColumn
        Private dcCompC_N89 As System.Data.DataColumn
        Private dcCompC_N91 As System.Data.DataColumn
        Private dcCompC_N59 As System.Data.DataColumn
        Private dcCompC_N60 As System.Data.DataColumn
        Private dcErroC_N01 As System.Data.DataColumn
        Private dcErroC_N02 As System.Data.DataColumn
        Private dcErroC_N03 As System.Data.DataColumn
        Private dcErroC_N04 As System.Data.DataColumn
        Private dcErroC_N06 As System.Data.DataColumn
        Private dcErroC_N05 As System.Data.DataColumn
        Private dcErroC_N07 As System.Data.DataColumn
        Private dcErroC_N08 As System.Data.DataColumn
        Private dcErroC_N09 As System.Data.DataColumn
        Private dcErroC_N10 As System.Data.DataColumn
        Private dcErroC_N11 As System.Data.DataColumn
        Private dcErroC_N12 As System.Data.DataColumn
        Private dcErroC_N13 As System.Data.DataColumn
        Private dcErroC_N16 As System.Data.DataColumn
        Private dcErroC_N18 As System.Data.DataColumn
        Private dcErroC_N85 As System.Data.DataColumn
        Private dcErroC_N20 As System.Data.DataColumn
        Private dcErroC_N21 As System.Data.DataColumn
        Private dcErroC_N22 As System.Data.DataColumn
        Private dcErroC_N23 As System.Data.DataColumn
        Private dcErroC_N25 As System.Data.DataColumn
        Private dcErroC_N26 As System.Data.DataColumn
        Private dcErroC_N27 As System.Data.DataColumn
        Private dcErroC_N90 As System.Data.DataColumn
        Private dcErroC_N28 As System.Data.DataColumn
        Private dcErroC_N30 As System.Data.DataColumn
        Private dcErroC_N31 As System.Data.DataColumn
        Private dcErroC_N32 As System.Data.DataColumn
        Private dcErroC_N37 As System.Data.DataColumn
        Private dcErroC_N38 As System.Data.DataColumn
        Private dcErroC_N39 As System.Data.DataColumn
        Private dcErroC_N40 As System.Data.DataColumn
        Private dcErroC_N41 As System.Data.DataColumn
        Private dcErroC_N45 As System.Data.DataColumn
        Private dcErroC_N46 As System.Data.DataColumn
        Private dcErroC_N47 As System.Data.DataColumn
        Private dcErroC_N50 As System.Data.DataColumn
        Private dcErroC_N51 As System.Data.DataColumn
        Private dcErroC_N52 As System.Data.DataColumn
        Private dcErroC_N53 As System.Data.DataColumn
        Private dcErroC_N54 As System.Data.DataColumn
        Private dcErroC_N61 As System.Data.DataColumn
        Private dcErroC_N62 As System.Data.DataColumn
        Private dcErroC_N63 As System.Data.DataColumn
        Private dcErroC_N73 As System.Data.DataColumn
        Private dcErroC_N84 As System.Data.DataColumn
        Private dcErroC_N74 As System.Data.DataColumn
        Private dcErroC_N75 As System.Data.DataColumn
        Private dcErroC_N68 As System.Data.DataColumn
        Private dcErroC_N81 As System.Data.DataColumn
        Private dcErroC_N82 As System.Data.DataColumn
        Private dcErroC_N87 As System.Data.DataColumn
        Private dcErroC_N88 As System.Data.DataColumn
        Private dcErroC_N89 As System.Data.DataColumn
        Private dcErroC_N91 As System.Data.DataColumn
        Private dcErroC_N59 As System.Data.DataColumn
        Private dcErroC_N60 As System.Data.DataColumn
        ''' <summary>
        ''' BilC_N covers only a subset of the RichC_N suffixes. There is no BilC_ field for N98 or
        ''' for any suffix outside RichC_N.
        ''' </summary>
        Private dcBilC_N03 As System.Data.DataColumn
        Private dcBilC_N06 As System.Data.DataColumn
        Private dcBilC_N08 As System.Data.DataColumn
        Private dcBilC_N12 As System.Data.DataColumn
        Private dcBilC_N13 As System.Data.DataColumn
        Private dcBilC_N16 As System.Data.DataColumn
        Private dcBilC_N20 As System.Data.DataColumn
        Private dcBilC_N22 As System.Data.DataColumn
        Private dcBilC_N23 As System.Data.DataColumn
        Private dcBilC_N26 As System.Data.DataColumn
        Private dcBilC_N27 As System.Data.DataColumn
        Private dcBilC_N28 As System.Data.DataColumn
        Private dcBilC_N37 As System.Data.DataColumn
        Private dcBilC_N38 As System.Data.DataColumn
        Private dcBilC_N40 As System.Data.DataColumn
        Private dcBilC_N41 As System.Data.DataColumn
        Private dcBilC_N46 As System.Data.DataColumn
        Private dcBilC_N52 As System.Data.DataColumn
        Private dcBilC_N53 As System.Data.DataColumn
        Private dcMessaggiCons As System.Data.DataColumn
        Private dcMetodoRendicontoCon As System.Data.DataColumn
        Private dcErro_661 As System.Data.DataColumn
        ''' <summary>
        ''' Erro_B01 to Erro_B20 and ErroC_B01 to ErroC_B20 run in numeric order. This differs from
        ''' the Rich_B and Comp_B blocks, so match on the suffix, not on the position.
        ''' </summary>
        Private dcErro_B01 As System.Data.DataColumn
        Private dcErro_B02 As System.Data.DataColumn
        Private dcErro_B03 As System.Data.DataColumn
        Private dcErro_B04 As System.Data.DataColumn
        Private dcErro_B05 As System.Data.DataColumn
        Private dcErro_B06 As System.Data.DataColumn
        Private dcErro_B07 As System.Data.DataColumn
        Private dcErro_B08 As System.Data.DataColumn
        Private dcErro_B09 As System.Data.DataColumn
        Private dcErro_B10 As System.Data.DataColumn
        Private dcErro_B11 As System.Data.DataColumn
        Private dcErro_B12 As System.Data.DataColumn
        Private dcErro_B13 As System.Data.DataColumn
        Private dcErro_B14 As System.Data.DataColumn
        Private dcErro_B15 As System.Data.DataColumn
        Private dcErro_B16 As System.Data.DataColumn
        Private dcErro_B17 As System.Data.DataColumn
        Private dcErro_B18 As System.Data.DataColumn
        Private dcErro_B19 As System.Data.DataColumn
        Private dcErro_B20 As System.Data.DataColumn
        Private dcErroC_B01 As System.Data.DataColumn
        Private dcErroC_B02 As System.Data.DataColumn
        Private dcErroC_B03 As System.Data.DataColumn
        Private dcErroC_B04 As System.Data.DataColumn
        Private dcErroC_B05 As System.Data.DataColumn
        Private dcErroC_B06 As System.Data.DataColumn
        Private dcErroC_B07 As System.Data.DataColumn
        Private dcErroC_B08 As System.Data.DataColumn
        Private dcErroC_B09 As System.Data.DataColumn
        Private dcErroC_B10 As System.Data.DataColumn
        Private dcErroC_B11 As System.Data.DataColumn
        Private dcErroC_B12 As System.Data.DataColumn
        Private dcErroC_B13 As System.Data.DataColumn
        Private dcErroC_B14 As System.Data.DataColumn
        Private dcErroC_B15 As System.Data.DataColumn
        Private dcErroC_B16 As System.Data.DataColumn
        Private dcErroC_B17 As System.Data.DataColumn
        Private dcErroC_B18 As System.Data.DataColumn
        Private dcErroC_B19 As System.Data.DataColumn
        Private dcErroC_B20 As System.Data.DataColumn
        Private dcNonGeneraProCEE As System.Data.DataColumn
        ''' <summary>
        ''' These triplets complete the C family for N72 and N19, which the main RichC_N, CompC_N
        ''' and ErroC_N blocks do not include.
        ''' </summary>
        Private dcRichC_N72 As System.Data.DataColumn
        Private dcCompC_N72 As System.Data.DataColumn
        Private dcErroC_N72 As System.Data.DataColumn
        Private dcRichC_N19 As System.Data.DataColumn
        Private dcCompC_N19 As System.Data.DataColumn
        Private dcErroC_N19 As System.Data.DataColumn
        Private dcTrasTracontSitCont As System.Data.DataColumn
        ''' <summary>
        ''' From here on, each suffix is declared as bridator own Rich/Comp/Erro triplet rather than
        ''' inside the large blocks above. N29 additionally has a Bil_ field. The later suffixes
        ''' N48, N49, N71, N99 and NA1 to NA4 have none.
        ''' </summary>
        Private dcRich_N29 As System.Data.DataColumn
        Private dcComp_N29 As System.Data.DataColumn
        Private dcBil_N29 As System.Data.DataColumn
        Private dcErro_N29 As System.Data.DataColumn
        Private dcRich_N48 As System.Data.DataColumn
        Private dcComp_N48 As System.Data.DataColumn
        Private dcErro_N48 As System.Data.DataColumn
        Private dcRich_N49 As System.Data.DataColumn
        Private dcComp_N49 As System.Data.DataColumn
        Private dcErro_N49 As System.Data.DataColumn
        Private dcRich_N71 As System.Data.DataColumn
        Private dcComp_N71 As System.Data.DataColumn
        Private dcErro_N71 As System.Data.DataColumn
        Private dcRich_N99 As System.Data.DataColumn
        Private dcComp_N99 As System.Data.DataColumn
        Private dcErro_N99 As System.Data.DataColumn
        Private dcRich_NA1 As System.Data.DataColumn
        Private dcComp_NA1 As System.Data.DataColumn
        Private dcErro_NA1 As System.Data.DataColumn
        Private dcRich_NA2 As System.Data.DataColumn
        Private dcComp_NA2 As System.Data.DataColumn
        Private dcErro_NA2 As System.Data.DataColumn
        Private dcRich_NA3 As System.Data.DataColumn
        Private dcComp_NA3 As System.Data.DataColumn
        Private dcErro_NA3 As System.Data.DataColumn
        Private dcRich_NA4 As System.Data.DataColumn
        Private dcComp_NA4 As System.Data.DataColumn
        Private dcErro_NA4 As System.Data.DataColumn
        ''' <summary>
        ''' B21 to B25 follow the triplet pattern for both the plain and the C family. The C-family
        ''' triplets come after all five plain ones.
        ''' </summary>
        Private dcRich_B21 As System.Data.DataColumn
        Private dcComp_B21 As System.Data.DataColumn
        Private dcErro_B21 As System.Data.DataColumn
        Private dcRich_B22 As System.Data.DataColumn
        Private dcComp_B22 As System.Data.DataColumn
        Private dcErro_B22 As System.Data.DataColumn
        Private dcRich_B23 As System.Data.DataColumn
        Private dcComp_B23 As System.Data.DataColumn
        Private dcErro_B23 As System.Data.DataColumn
        Private dcRich_B24 As System.Data.DataColumn
        Private dcComp_B24 As System.Data.DataColumn
        Private dcErro_B24 As System.Data.DataColumn
        Private dcRich_B25 As System.Data.DataColumn
        Private dcComp_B25 As System.Data.DataColumn
        Private dcErro_B25 As System.Data.DataColumn
        Private dcRichC_B21 As System.Data.DataColumn
        Private dcCompC_B21 As System.Data.DataColumn
        Private dcErroC_B21 As System.Data.DataColumn
        Private dcRichC_B22 As System.Data.DataColumn
        Private dcCompC_B22 As System.Data.DataColumn
        Private dcErroC_B22 As System.Data.DataColumn
        Private dcRichC_B23 As System.Data.DataColumn
        Private dcCompC_B23 As System.Data.DataColumn
        Private dcErroC_B23 As System.Data.DataColumn
        Private dcRichC_B24 As System.Data.DataColumn
        Private dcCompC_B24 As System.Data.DataColumn
        Private dcErroC_B24 As System.Data.DataColumn
        Private dcRichC_B25 As System.Data.DataColumn
        Private dcCompC_B25 As System.Data.DataColumn
        Private dcErroC_B25 As System.Data.DataColumn
        Private dcBilancioMic As System.Data.DataColumn
        Private dcGeneraSitContabile As System.Data.DataColumn
        Private dcRipCEE As System.Data.DataColumn
        Private dcRipCons As System.Data.DataColumn
        Private dcCodiceProfiloCons As System.Data.DataColumn
        Private dcScaricaRend As System.Data.DataColumn
        Private dcVisualizzaProCEE As System.Data.DataColumn
        ''' <summary>
        ''' B26 has only Comp_ and CompC_ fields. No Rich_ or Erro_ field with this suffix is
        ''' declared, so code that expects every Comp_ suffix to have Rich_ and Erro_ siblings must
        ''' treat B26 separately.
        ''' </summary>
        Private dcComp_B26 As System.Data.DataColumn
        Private dcCompC_B26 As System.Data.DataColumn
        Private dcVerbSindWGen As System.Data.DataColumn
        Private dcMailVerbSind As System.Data.DataColumn
        Private dcTipoDoc19 As System.Data.DataColumn
        ''' <summary>
        ''' All and All_C each form a Var_Data, Var_Ora and Var_SiglaOp triplet, matching the
        ''' pattern of the earlier Var_ fields.
        ''' </summary>
        Private dcVar_DataAll As System.Data.DataColumn
        Private dcVar_OraAll As System.Data.DataColumn
        Private dcVar_SiglaOpAll As System.Data.DataColumn
        Private dcVar_DataAll_C As System.Data.DataColumn
        Private dcVar_OraAll_C As System.Data.DataColumn
        Private dcVar_SiglaOpAll_C As System.Data.DataColumn
        Private dcAssProfEseguita As System.Data.DataColumn
        ''' <summary>
        ''' NA5 is declared apart from NA1 to NA4 but follows the same Rich/Comp/Erro triplet
        ''' pattern.
        ''' </summary>
        Private dcRich_NA5 As System.Data.DataColumn
        Private dcComp_NA5 As System.Data.DataColumn
        Private dcErro_NA5 As System.Data.DataColumn
        Private dcCreazioneTEBENI As System.Data.DataColumn
        Private dcXBRLUtPerdZero As System.Data.DataColumn
        Private dcExpCrisiImp As System.Data.DataColumn
        ''' <summary>
        ''' For B27 the C-family triplet is declared before the plain one, the reverse of the B21 to
        ''' B25 order.
        ''' </summary>
        Private dcRichC_B27 As System.Data.DataColumn
        Private dcCompC_B27 As System.Data.DataColumn
        Private dcErroC_B27 As System.Data.DataColumn
        Private dcRich_B27 As System.Data.DataColumn
        Private dcComp_B27 As System.Data.DataColumn
        Private dcErro_B27 As System.Data.DataColumn
        Private dcRendFinWGenCon As System.Data.DataColumn
        Private dcBilConsMan As System.Data.DataColumn
        ''' <summary>
        ''' BilMan forms the same Var_Data, Var_Ora and Var_SiglaOp triplet, and it follows the
        ''' BilConsMan field.
        ''' </summary>
        Private dcVar_DataBilMan As System.Data.DataColumn
        Private dcVar_OraBilMan As System.Data.DataColumn
        Private dcVar_SiglaOpBilMan As System.Data.DataColumn
        ''' <summary>
        ''' Erro_C03 and Erro_C14 have no Rich_ or Comp_ fields with the same suffix.
        ''' </summary>
        Private dcErro_C03 As System.Data.DataColumn
        Private dcErro_C14 As System.Data.DataColumn
        ''' <summary>
        ''' These Sys_ fields are declared together in the middle of the list, not at the start or
        ''' end. Their position carries no meaning for the table.
        ''' </summary>
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn
        Private dcTrasSitCont As System.Data.DataColumn
        Private dcRendComp283 As System.Data.DataColumn
        Private dcRendComp283Con As System.Data.DataColumn
        Private dcConfIniAzCons As System.Data.DataColumn
        Private dcDocIstanzaXBRL As System.Data.DataColumn
        Private dcDocConsorzi As System.Data.DataColumn
        Private dcDocRelaGest As System.Data.DataColumn
        Private dcDocRelaColl As System.Data.DataColumn
        Private dcDocRevisore As System.Data.DataColumn
        Private dcDocVerbale As System.Data.DataColumn
        Private dcDocVerbAppr As System.Data.DataColumn
        Private dcDocVerbNomi As System.Data.DataColumn
        Private dcDocVerbDese As System.Data.DataColumn
        Private dcDocVerbCdA As System.Data.DataColumn
        Private dcDocBilValuta As System.Data.DataColumn
        Private dcDocVerbSind As System.Data.DataColumn
        Private dcDocBilancio As System.Data.DataColumn
        Private dcPubblica As System.Data.DataColumn
        Private dcNotifica As System.Data.DataColumn
        ''' <summary>
        ''' DatVarArch, OraVarArch and SiglaOpArch form a triplet, and DatVarAcqBilAgg,
        ''' OraVarAcqBilAgg and SiglaOpAcqBilAgg form another. They use the DatVar naming rather
        ''' than the Var_Data naming.
        ''' </summary>
        Private dcDatVarArch As System.Data.DataColumn
        Private dcOraVarArch As System.Data.DataColumn
        Private dcSiglaOpArch As System.Data.DataColumn
        Private dcAcqBilAggr As System.Data.DataColumn
        Private dcDatVarAcqBilAgg As System.Data.DataColumn
        Private dcOraVarAcqBilAgg As System.Data.DataColumn
        Private dcSiglaOpAcqBilAgg As System.Data.DataColumn
        Private dcRiportoTesti As System.Data.DataColumn
        Private dcDichSelRipTes As System.Data.DataColumn
        ''' <summary>
        ''' PeriodoIniSelez, PeriodoFinSelez and SimulazioneSelez share the Selez suffix. They are
        ''' separate fields from PeriodoCorrenteIni, PeriodoCorrenteFin and Simulazione declared at
        ''' the top.
        ''' </summary>
        Private dcPeriodoIniSelez As System.Data.DataColumn
        Private dcPeriodoFinSelez As System.Data.DataColumn
        Private dcSimulazioneSelez As System.Data.DataColumn


    End Class

End Class
