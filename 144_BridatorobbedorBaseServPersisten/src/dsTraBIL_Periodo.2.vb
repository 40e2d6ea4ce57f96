Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Every accessor in this table has the same shape: it returns the field of the same name
        ''' with a "dc" prefix, with no check, no lazy creation and no copy. DataColumn is a
        ''' reference type, so the caller gets the table's own column object. Setting ReadOnly,
        ''' DefaultValue, AllowDBNull, MaxLength or Expression on the returned value changes the
        ''' column for every row and every other holder of this table. If the field has not been
        ''' assigned yet, the getter returns Nothing.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        ''' <summary>
        ''' The order in which these properties are declared has no effect on column ordinals. A
        ''' DataColumn's Ordinal comes from the order of Columns.Add, so code that reads rows by
        ''' index must not rely on the layout of this file.
        ''' </summary>
        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        ''' <summary>
        ''' OraVar is the partner of DatVar. The same Dat/Ora naming recurs as DatVarOmn/OraVarOmn
        ''' and DatVarAmm/OraVarAmm, and as Var_Data/Var_Ora next to Var_SiglaOp. These getters do
        ''' nothing to keep a pair in step, so code that writes one member of a pair decides on bridator
        ''' own whether to write the other.
        ''' </summary>
        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property KeyDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyDic
            End Get
        End Property
        
        Public ReadOnly Property KeyRagSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyRagSoc
            End Get
        End Property
        
        Public ReadOnly Property KeyCodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyCodFis
            End Get
        End Property
        
        Public ReadOnly Property TipoSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoSoc
            End Get
        End Property
        
        Public ReadOnly Property ParIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcParIva
            End Get
        End Property
        
        Public ReadOnly Property CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        
        Public ReadOnly Property SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSubIns
            End Get
        End Property
        
        Public ReadOnly Property Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenom1
            End Get
        End Property
        
        ''' <summary>
        ''' The Filler columns are numbered 01 to 22 but are not placed together: 01 sits here, 02
        ''' to 14 are a run, 15 to 21 are another run, and 22 stands alone. Their number says
        ''' nothing about their position next to other columns, so code that walks fillers by number
        ''' cannot assume they are adjacent.
        ''' </summary>
        Public ReadOnly Property Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property
        
        Public ReadOnly Property ReddIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrap
            End Get
        End Property
        
        Public ReadOnly Property TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDich
            End Get
        End Property
        
        Public ReadOnly Property TipoDichIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDichIrap
            End Get
        End Property
        
        Public ReadOnly Property TipoDichCNMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDichCNM
            End Get
        End Property
        
        Public ReadOnly Property TipoDichSemp770Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDichSemp770
            End Get
        End Property
        
        Public ReadOnly Property CorrIntParz770Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCorrIntParz770
            End Get
        End Property
        
        Public ReadOnly Property ImpDalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpDal
            End Get
        End Property
        
        Public ReadOnly Property ImpAlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpAl
            End Get
        End Property
        
        Public ReadOnly Property SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSimulazione
            End Get
        End Property
        
        ''' <summary>
        ''' The three Prg columns follow the TipoDich family, but their suffixes do not match it one
        ''' to one. There are PrgTipoDichCNM, PrgTipoDichIrap and PrgTipoDichRed, against TipoDich,
        ''' TipoDichIrap, TipoDichCNM and TipoDichSemp770. There is no Prg column for Semp770, and
        ''' "Red" appears only here.
        ''' </summary>
        Public ReadOnly Property PrgTipoDichCNMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichCNM
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichIrap
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichRedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichRed
            End Get
        End Property
        
        Public ReadOnly Property DatVarOmnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarOmn
            End Get
        End Property
        
        Public ReadOnly Property OraVarOmnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarOmn
            End Get
        End Property
        
        Public ReadOnly Property CodAnagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnag
            End Get
        End Property
        
        Public ReadOnly Property NoGestAnagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGestAnag
            End Get
        End Property
        
        Public ReadOnly Property CodComLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComLeg
            End Get
        End Property
        
        Public ReadOnly Property ComLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComLeg
            End Get
        End Property
        
        Public ReadOnly Property ProLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProLeg
            End Get
        End Property
        
        Public ReadOnly Property IndLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndLeg
            End Get
        End Property
        
        Public ReadOnly Property CapLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapLeg
            End Get
        End Property
        
        Public ReadOnly Property PreTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPreTel
            End Get
        End Property
        
        Public ReadOnly Property NumTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTel
            End Get
        End Property
        
        ''' <summary>
        ''' CodPro1, DesPro1 and NumRea1 form a triple that is repeated as CodPro2, DesPro2 and
        ''' NumRea2 further down. The digit is the only thing that separates the two sets, so code
        ''' that builds these names from a counter takes 1 or 2 and no other value.
        ''' </summary>
        Public ReadOnly Property CodPro1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodPro1
            End Get
        End Property
        
        Public ReadOnly Property DesPro1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesPro1
            End Get
        End Property
        
        Public ReadOnly Property NumRea1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumRea1
            End Get
        End Property
        
        Public ReadOnly Property CapSocEuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapSocEuro
            End Get
        End Property
        
        Public ReadOnly Property NumAzioniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumAzioni
            End Get
        End Property
        
        Public ReadOnly Property SotCapitaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSotCapitale
            End Get
        End Property
        
        Public ReadOnly Property CapVersEuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapVersEuro
            End Get
        End Property
        
        Public ReadOnly Property ComCamComColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComCamCom
            End Get
        End Property
        
        Public ReadOnly Property NomeTribColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeTrib
            End Get
        End Property
        
        Public ReadOnly Property QuotaBorsaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuotaBorsa
            End Get
        End Property
        
        Public ReadOnly Property AlboCooperativoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAlboCooperativo
            End Get
        End Property
        
        Public ReadOnly Property SocDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocDir
            End Get
        End Property
        
        Public ReadOnly Property CodiceAttiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodiceAtti
            End Get
        End Property
        
        Public ReadOnly Property DescrAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDescrAtt
            End Get
        End Property
        
        Public ReadOnly Property DenomCapoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenomCapo
            End Get
        End Property
        
        Public ReadOnly Property CodEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodEst
            End Get
        End Property
        
        Public ReadOnly Property EsteroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEstero
            End Get
        End Property
        
        Public ReadOnly Property IndicazioneXBRLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndicazioneXBRL
            End Get
        End Property
        
        Public ReadOnly Property SocLiquidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocLiquida
            End Get
        End Property
        
        Public ReadOnly Property SocUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocUnico
            End Get
        End Property
        
        Public ReadOnly Property Filler02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller02
            End Get
        End Property
        
        Public ReadOnly Property Filler03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller03
            End Get
        End Property
        
        Public ReadOnly Property Filler04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller04
            End Get
        End Property
        
        Public ReadOnly Property Filler05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller05
            End Get
        End Property
        
        Public ReadOnly Property Filler06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller06
            End Get
        End Property
        
        Public ReadOnly Property Filler07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller07
            End Get
        End Property
        
        Public ReadOnly Property Filler08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller08
            End Get
        End Property
        
        Public ReadOnly Property Filler09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller09
            End Get
        End Property
        
        Public ReadOnly Property Filler10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller10
            End Get
        End Property
        
        Public ReadOnly Property Filler11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller11
            End Get
        End Property
        
        Public ReadOnly Property Filler12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller12
            End Get
        End Property
        
        Public ReadOnly Property Filler13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller13
            End Get
        End Property
        
        Public ReadOnly Property Filler14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller14
            End Get
        End Property
        
        Public ReadOnly Property EMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMail
            End Get
        End Property
        
        Public ReadOnly Property NonInviareMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNonInviareMail
            End Get
        End Property
        
        Public ReadOnly Property TipoAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoAmm
            End Get
        End Property
        
        Public ReadOnly Property DatVarAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarAmm
            End Get
        End Property
        
        Public ReadOnly Property OraVarAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarAmm
            End Get
        End Property
        
        ''' <summary>
        ''' From here on, most people in the record are stored as a Cogn/Nome/CodAna triple whose
        ''' suffix names the role, for example CognAmm, NomeAmm, CodAnaAmm. Not every role has all
        ''' three. SegreCognome/SegreNome, CognPresDir/NomePresDir and CognPresDel/NomePresDel have
        ''' no CodAna column, so a generic routine that looks up "CodAna" plus a role suffix must
        ''' handle a missing column for these.
        ''' </summary>
        Public ReadOnly Property CognAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmm
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmm
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmm
            End Get
        End Property
        
        Public ReadOnly Property CognLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognLiq
            End Get
        End Property
        
        Public ReadOnly Property NomeLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeLiq
            End Get
        End Property
        
        Public ReadOnly Property CodAnaLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaLiq
            End Get
        End Property
        
        Public ReadOnly Property CognPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPres
            End Get
        End Property
        
        Public ReadOnly Property NomePresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePres
            End Get
        End Property
        
        ''' <summary>
        ''' FirmaDocPDFPres is named after the role, while the five numbered slots below use
        ''' FirmaDocPDF01 to 05. Only some roles have a FirmaDocPDF column at all: Pres, AmmiDel and
        ''' the five AmmiCon slots. The numbered liquidator slots get theirs later as
        ''' FirmaPDFLiqui01 to 05.
        ''' </summary>
        Public ReadOnly Property FirmaDocPDFPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDFPres
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaPres
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDFAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDFAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiDis
            End Get
        End Property
        
        ''' <summary>
        ''' The AmmiCon slots run from 1 to 5, and each slot has four columns: CognAmmiCon&lt;n&gt;,
        ''' NomeAmmiCon&lt;n&gt;, FirmaDocPDF&lt;nn&gt; and CodAnaAmmiCon&lt;n&gt;. The signature
        ''' column pads the slot number to two digits, while bridator neighbours do not. For slot 3 the
        ''' names are "CognAmmiCon3", "NomeAmmiCon3", "FirmaDocPDF03" and "CodAnaAmmiCon3", so
        ''' name-building code must format the signature index with two digits.
        ''' </summary>
        Public ReadOnly Property CognAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon1
            End Get
        End Property
        
        ''' <summary>
        ''' FirmaDocPDF01 goes with slot 1 of AmmiCon only by bridator position and number. Nothing in
        ''' the name ties it to AmmiCon, so renumbering a slot means changing both spellings
        ''' together.
        ''' </summary>
        Public ReadOnly Property FirmaDocPDF01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF01
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF02
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF03
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF04
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF05
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CognPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresDual
            End Get
        End Property
        
        Public ReadOnly Property NomePresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresDual
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaPresDual
            End Get
        End Property
        
        Public ReadOnly Property CognCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColl
            End Get
        End Property
        
        Public ReadOnly Property NomeCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColl
            End Get
        End Property
        
        Public ReadOnly Property CodAnaCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColl
            End Get
        End Property
        
        Public ReadOnly Property CognPresComiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresComi
            End Get
        End Property
        
        Public ReadOnly Property NomePresComiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresComi
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresComiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaPresComi
            End Get
        End Property
        
        Public ReadOnly Property CognPresConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresCons
            End Get
        End Property
        
        Public ReadOnly Property NomePresConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresCons
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaPresCons
            End Get
        End Property
        
        ''' <summary>
        ''' The Reviso columns put the role before the part of the name (RevisoCognome, RevisoNome),
        ''' the opposite of the Cogn&lt;role&gt;/Nome&lt;role&gt; pattern used elsewhere. Their code
        ''' column is CodAnaRev and not CodAnaReviso. SegreCognome/SegreNome follow the same
        ''' role-first order.
        ''' </summary>
        Public ReadOnly Property RevisoCognomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRevisoCognome
            End Get
        End Property
        
        Public ReadOnly Property RevisoNomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRevisoNome
            End Get
        End Property
        
        Public ReadOnly Property CodAnaRevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaRev
            End Get
        End Property
        
        Public ReadOnly Property SegreCognomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSegreCognome
            End Get
        End Property
        
        Public ReadOnly Property SegreNomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSegreNome
            End Get
        End Property
        
        Public ReadOnly Property ModalitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcModalita
            End Get
        End Property
        
        Public ReadOnly Property CodUfficioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodUfficio
            End Get
        End Property
        
        Public ReadOnly Property SubCodUfficioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSubCodUfficio
            End Get
        End Property
        
        Public ReadOnly Property DesUfficioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesUfficio
            End Get
        End Property
        
        Public ReadOnly Property CodPro2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodPro2
            End Get
        End Property
        
        Public ReadOnly Property DesPro2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesPro2
            End Get
        End Property
        
        Public ReadOnly Property NumRea2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumRea2
            End Get
        End Property
        
        Public ReadOnly Property AutorizzazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAutorizzazione
            End Get
        End Property
        
        Public ReadOnly Property DataSottAllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataSottAll
            End Get
        End Property
        
        Public ReadOnly Property CodComSottAllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComSottAll
            End Get
        End Property
        
        Public ReadOnly Property ComSottAllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComSottAll
            End Get
        End Property
        
        Public ReadOnly Property DataRegVerbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataRegVerb
            End Get
        End Property
        
        Public ReadOnly Property NumRegVerbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumRegVerb
            End Get
        End Property
        
        Public ReadOnly Property CodicePraticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodicePratica
            End Get
        End Property
        
        Public ReadOnly Property PagineNIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPagineNI
            End Get
        End Property
        
        Public ReadOnly Property CognPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresDir
            End Get
        End Property
        
        Public ReadOnly Property NomePresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresDir
            End Get
        End Property
        
        ''' <summary>
        ''' The Prof columns describe one separate person with a fuller set than the other roles:
        ''' ProfCognome, ProfNome, ProfCF, ProfQualifica, ProfCodAnaInt, the address columns
        ''' ProfCodComFis/ProfComFis/ProfProFis/ProfIndFis/ProfCapFis, ProfPreTel/ProfNumTel,
        ''' ProfTelefono and ProfEMail. This is the only role whose address and contact columns sit
        ''' alongside bridator name.
        ''' </summary>
        Public ReadOnly Property ProfCognomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCognome
            End Get
        End Property
        
        Public ReadOnly Property ProfNomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfNome
            End Get
        End Property
        
        Public ReadOnly Property ProfCFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCF
            End Get
        End Property
        
        Public ReadOnly Property ProfQualificaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfQualifica
            End Get
        End Property
        
        Public ReadOnly Property NumeroAlboColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumeroAlbo
            End Get
        End Property
        
        Public ReadOnly Property SiglaProvinciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaProvincia
            End Get
        End Property
        
        Public ReadOnly Property DesProvinciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesProvincia
            End Get
        End Property
        
        Public ReadOnly Property CognPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresDel
            End Get
        End Property
        
        Public ReadOnly Property NomePresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresDel
            End Get
        End Property
        
        ''' <summary>
        ''' The Escludi_, ConformitaDes and DichConf...NPag families share two-letter suffixes, but
        ''' the suffix sets differ. Escludi_ has NI, VA, VP, AA and AI. ConformitaDes has NI, VA,
        ''' AA, AI and XX. DichConf...NPag exists for VA, XX and AA, plus a DichConfNPag with no
        ''' suffix next to DichConfCod. VP appears only under Escludi_, and XX never appears under
        ''' Escludi_. A loop that reuses one suffix list across these families will ask for columns
        ''' that do not exist.
        ''' </summary>
        Public ReadOnly Property ConformitaDesNIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesNI
            End Get
        End Property
        
        Public ReadOnly Property DichConfCodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfCod
            End Get
        End Property
        
        ''' <summary>
        ''' DichConfNPag has no two-letter suffix, while bridator siblings DichConfVANPag, DichConfXXNPag
        ''' and DichConfAANPag put the suffix between "DichConf" and "NPag". The suffix goes in the
        ''' middle of the name, not at the end.
        ''' </summary>
        Public ReadOnly Property DichConfNPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfNPag
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesVA
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesAAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesAA
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesAIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesAI
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesXXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesXX
            End Get
        End Property
        
        Public ReadOnly Property DenGruppoSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenGruppoSoc
            End Get
        End Property
        
        Public ReadOnly Property Filler15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller15
            End Get
        End Property
        
        Public ReadOnly Property Filler16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller16
            End Get
        End Property
        
        Public ReadOnly Property Filler17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller17
            End Get
        End Property
        
        Public ReadOnly Property Filler18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller18
            End Get
        End Property
        
        Public ReadOnly Property Filler19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller19
            End Get
        End Property
        
        Public ReadOnly Property Filler20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller20
            End Get
        End Property
        
        Public ReadOnly Property Filler21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller21
            End Get
        End Property
        
        Public ReadOnly Property Escludi_NIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_NI
            End Get
        End Property
        
        Public ReadOnly Property Escludi_VAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_VA
            End Get
        End Property
        
        Public ReadOnly Property Escludi_VPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_VP
            End Get
        End Property
        
        Public ReadOnly Property Escludi_AAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_AA
            End Get
        End Property
        
        Public ReadOnly Property Escludi_AIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_AI
            End Get
        End Property
        
        Public ReadOnly Property DataApproBilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataApproBil
            End Get
        End Property
        
        Public ReadOnly Property QualificaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQualifica
            End Get
        End Property
        
        Public ReadOnly Property Filler22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller22
            End Get
        End Property
        
        Public ReadOnly Property CodiceValutaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodiceValuta
            End Get
        End Property
        
        ''' <summary>
        ''' The ColleLiqui slots run from 1 to 5 like the AmmiCon slots, with Cogn, Nome and CodAna
        ''' columns per slot. Their signature columns are not placed inside each slot. They come
        ''' later as FirmaPDFLiqui01 to 05, again with two-digit numbers, so slot 2 maps to
        ''' "CognColleLiqui2" and to "FirmaPDFLiqui02".
        ''' </summary>
        Public ReadOnly Property CognColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property AziendaDiProvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAziendaDiProva
            End Get
        End Property
        
        ''' <summary>
        ''' FirmaPDFLiqui&lt;nn&gt; is spelled without the "Doc" that appears in
        ''' FirmaDocPDF&lt;nn&gt;. Code that builds signature column names for both the AmmiCon and
        ''' ColleLiqui slots needs two different prefixes.
        ''' </summary>
        Public ReadOnly Property FirmaPDFLiqui01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui01
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui02
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui03
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui04
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui05
            End Get
        End Property
        
        Public ReadOnly Property DichConfVANPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfVANPag
            End Get
        End Property
        
        Public ReadOnly Property DichConfXXNPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfXXNPag
            End Get
        End Property
        
        Public ReadOnly Property DichConfAANPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfAANPag
            End Get
        End Property
        
        Public ReadOnly Property Var_DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data
            End Get
        End Property
        
        Public ReadOnly Property Var_OraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp
            End Get
        End Property
        
        Public ReadOnly Property ID_PosizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcID_Posizione
            End Get
        End Property
        
        Public ReadOnly Property ProfCodAnaIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCodAnaInt
            End Get
        End Property
        
        ''' <summary>
        ''' From here on, roles gain a DatNas/CodCom/Com triple in the same role order as the name
        ''' columns: Amm, Liq, ColleLiqui1 to 5, Pres, AmmDel, AmmiDis, AmmiCon1 to 5, PresDir and
        ''' PresDual. These triples use the same role suffix as the matching Cogn/Nome columns,
        ''' except in the two places noted below.
        ''' </summary>
        Public ReadOnly Property DatNasAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmm
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmm
            End Get
        End Property
        
        Public ReadOnly Property ComAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmm
            End Get
        End Property
        
        Public ReadOnly Property DatNasLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasLiq
            End Get
        End Property
        
        Public ReadOnly Property CodComLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComLiq
            End Get
        End Property
        
        Public ReadOnly Property ComLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComLiq
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui5
            End Get
        End Property
        
        ''' <summary>
        ''' DatNasPre drops the final "s", while CodComPres and ComPres keep it, and the name
        ''' columns use CognPres/NomePres. A lookup that appends "Pres" to "DatNas" will not find
        ''' this column.
        ''' </summary>
        Public ReadOnly Property DatNasPreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasPre
            End Get
        End Property
        
        Public ReadOnly Property CodComPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComPres
            End Get
        End Property
        
        Public ReadOnly Property ComPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComPres
            End Get
        End Property
        
        ''' <summary>
        ''' The AmmDel triple here is spelled DatNasAmmDel, CodComAmmDel and ComAmmDel, whereas the
        ''' same role's name columns above use AmmiDel (CognAmmiDel, NomeAmmiDel, CodAnaAmmiDel).
        ''' Name-based code has to keep both spellings. AmmiDis, by contrast, keeps "Ammi" in bridator
        ''' triple.
        ''' </summary>
        Public ReadOnly Property DatNasAmmDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmDel
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmDel
            End Get
        End Property
        
        Public ReadOnly Property ComAmmDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmDel
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property DatNasPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasPresDir
            End Get
        End Property
        
        Public ReadOnly Property CodComPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComPresDir
            End Get
        End Property
        
        Public ReadOnly Property ComPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComPresDir
            End Get
        End Property
        
        Public ReadOnly Property DatNasPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasPresDual
            End Get
        End Property
        
        Public ReadOnly Property CodComPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComPresDual
            End Get
        End Property
        
        Public ReadOnly Property ComPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComPresDual
            End Get
        End Property
        
        ''' <summary>
        ''' The Prof address columns carry a "Fis" suffix (ProfCodComFis, ProfComFis, ProfProFis,
        ''' ProfIndFis, ProfCapFis). The record's own address columns use "Leg" instead (CodComLeg,
        ''' ComLeg, ProLeg, IndLeg, CapLeg). The two sets line up by their stem: CodCom, Com, Pro,
        ''' Ind and Cap.
        ''' </summary>
        Public ReadOnly Property ProfCodComFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCodComFis
            End Get
        End Property
        
        Public ReadOnly Property ProfComFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfComFis
            End Get
        End Property
        
        Public ReadOnly Property ProfProFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfProFis
            End Get
        End Property
        
        Public ReadOnly Property ProfIndFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfIndFis
            End Get
        End Property
        
        Public ReadOnly Property ProfCapFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCapFis
            End Get
        End Property
        
        Public ReadOnly Property ProfPreTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfPreTel
            End Get
        End Property
        
        Public ReadOnly Property ProfNumTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfNumTel
            End Get
        End Property
        
        Public ReadOnly Property ProfEMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfEMail
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        ''' <summary>
        ''' Telefono exists alongside PreTel and NumTel, just as ProfTelefono exists alongside
        ''' ProfPreTel and ProfNumTel. These getters do not derive one form from the other, so code
        ''' that writes the split form leaves the single column unchanged, and the reverse is also
        ''' true.
        ''' </summary>
        Public ReadOnly Property TelefonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefono
            End Get
        End Property
        
        Public ReadOnly Property ProfTelefonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfTelefono
            End Get
        End Property
        
        ''' <summary>
        ''' CodFisAmm, CodComResAmm and ComResAmm are separate from CodComAmm and ComAmm in the
        ''' DatNas triple above. The "Res" pair is a second pair of columns for the same role, so
        ''' writing one pair leaves the other untouched.
        ''' </summary>
        Public ReadOnly Property CodFisAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmm
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmm
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmm
            End Get
        End Property
    End Class
    
End Class
