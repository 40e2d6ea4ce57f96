Option Strict Off
Option Explicit On

Imports System
Imports System.Collections
Imports System.ComponentModel
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_001DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each accessor returns bridator column field exactly as stored, with no copy and no name
        ''' lookup. Every call yields the same DataColumn object, or Nothing if the field was never
        ''' assigned. Indexing a row with this object skips the search by name, and a misspelt
        ''' property fails at compile time, where a misspelt name string would fail only at run
        ''' time.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                ' The field is read at the moment of the call. A caller that keeps the result
                ' holds the old object if the field is later set to another column.
                Return Me.dcFLAG
            End Get
        End Property
        
        ''' <summary>
        ''' A DataColumn can belong to only one DataTable. Adding the object returned here to
        ''' another table's Columns throws. A table made with Copy or Clone gets bridator own column
        ''' objects, so indexing bridator rows with this column throws as well. Use these accessors only
        ''' with rows of this same table instance.
        ''' </summary>
        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        ''' <summary>
        ''' Every caller gets the same shared object. Setting AllowDBNull, MaxLength, DefaultValue,
        ''' ReadOnly or Caption on it changes that column for every row of this table and for every
        ''' other caller, not just for the caller's own use.
        ''' </summary>
        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        ''' <summary>
        ''' The Key prefix is only part of the name. Whether KeyDic, KeyRagSoc or KeyCodFis take
        ''' part in the primary key is decided by the table's PrimaryKey array.
        ''' </summary>
        Public ReadOnly Property KeyDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcKeyDic
            End Get
        End Property
        
        Public ReadOnly Property KeyRagSocColumn() As System.Data.DataColumn
            Get
                Return Me.dcKeyRagSoc
            End Get
        End Property
        
        Public ReadOnly Property KeyCodFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcKeyCodFis
            End Get
        End Property
        
        Public ReadOnly Property TipoSocColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoSoc
            End Get
        End Property
        
        Public ReadOnly Property ParIvaColumn() As System.Data.DataColumn
            Get
                Return Me.dcParIva
            End Get
        End Property
        
        Public ReadOnly Property CodFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        
        Public ReadOnly Property SubInsColumn() As System.Data.DataColumn
            Get
                Return Me.dcSubIns
            End Get
        End Property
        
        Public ReadOnly Property Denom1Column() As System.Data.DataColumn
            Get
                Return Me.dcDenom1
            End Get
        End Property
        
        ''' <summary>
        ''' The FillerNN accessors run from 01 to 22, but their numbers do not follow their
        ''' position. 01 is here, 02 to 14 come after SocUnico, 15 to 21 after DenGruppoSoc and 22
        ''' after Qualifica. A new filler needs a number not already taken, because column names
        ''' within one DataTable must be unique.
        ''' </summary>
        Public ReadOnly Property Filler01Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property
        
        Public ReadOnly Property ReddIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcReddIrap
            End Get
        End Property
        
        Public ReadOnly Property TipoDichColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoDich
            End Get
        End Property
        
        Public ReadOnly Property TipoDichIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoDichIrap
            End Get
        End Property
        
        Public ReadOnly Property TipoDichCNMColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoDichCNM
            End Get
        End Property
        
        Public ReadOnly Property TipoDichSemp770Column() As System.Data.DataColumn
            Get
                Return Me.dcTipoDichSemp770
            End Get
        End Property
        
        Public ReadOnly Property CorrIntParz770Column() As System.Data.DataColumn
            Get
                Return Me.dcCorrIntParz770
            End Get
        End Property
        
        Public ReadOnly Property ImpDalColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpDal
            End Get
        End Property
        
        Public ReadOnly Property ImpAlColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpAl
            End Get
        End Property
        
        Public ReadOnly Property SimulazioneColumn() As System.Data.DataColumn
            Get
                Return Me.dcSimulazione
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichCNMColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichCNM
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichIrap
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichRedColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichRed
            End Get
        End Property
        
        Public ReadOnly Property DatVarOmnColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVarOmn
            End Get
        End Property
        
        Public ReadOnly Property OraVarOmnColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVarOmn
            End Get
        End Property
        
        Public ReadOnly Property CodAnagColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnag
            End Get
        End Property
        
        Public ReadOnly Property NoGestAnagColumn() As System.Data.DataColumn
            Get
                Return Me.dcNoGestAnag
            End Get
        End Property
        
        Public ReadOnly Property CodComLegColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComLeg
            End Get
        End Property
        
        Public ReadOnly Property ComLegColumn() As System.Data.DataColumn
            Get
                Return Me.dcComLeg
            End Get
        End Property
        
        Public ReadOnly Property ProLegColumn() As System.Data.DataColumn
            Get
                Return Me.dcProLeg
            End Get
        End Property
        
        Public ReadOnly Property IndLegColumn() As System.Data.DataColumn
            Get
                Return Me.dcIndLeg
            End Get
        End Property
        
        Public ReadOnly Property CapLegColumn() As System.Data.DataColumn
            Get
                Return Me.dcCapLeg
            End Get
        End Property
        
        Public ReadOnly Property PreTelColumn() As System.Data.DataColumn
            Get
                Return Me.dcPreTel
            End Get
        End Property
        
        Public ReadOnly Property NumTelColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumTel
            End Get
        End Property
        
        Public ReadOnly Property CodPro1Column() As System.Data.DataColumn
            Get
                Return Me.dcCodPro1
            End Get
        End Property
        
        Public ReadOnly Property DesPro1Column() As System.Data.DataColumn
            Get
                Return Me.dcDesPro1
            End Get
        End Property
        
        Public ReadOnly Property NumRea1Column() As System.Data.DataColumn
            Get
                Return Me.dcNumRea1
            End Get
        End Property
        
        Public ReadOnly Property CapSocEuroColumn() As System.Data.DataColumn
            Get
                Return Me.dcCapSocEuro
            End Get
        End Property
        
        Public ReadOnly Property NumAzioniColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumAzioni
            End Get
        End Property
        
        Public ReadOnly Property SotCapitaleColumn() As System.Data.DataColumn
            Get
                Return Me.dcSotCapitale
            End Get
        End Property
        
        Public ReadOnly Property CapVersEuroColumn() As System.Data.DataColumn
            Get
                Return Me.dcCapVersEuro
            End Get
        End Property
        
        Public ReadOnly Property ComCamComColumn() As System.Data.DataColumn
            Get
                Return Me.dcComCamCom
            End Get
        End Property
        
        Public ReadOnly Property NomeTribColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomeTrib
            End Get
        End Property
        
        Public ReadOnly Property QuotaBorsaColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaBorsa
            End Get
        End Property
        
        Public ReadOnly Property AlboCooperativoColumn() As System.Data.DataColumn
            Get
                Return Me.dcAlboCooperativo
            End Get
        End Property
        
        Public ReadOnly Property SocDirColumn() As System.Data.DataColumn
            Get
                Return Me.dcSocDir
            End Get
        End Property
        
        Public ReadOnly Property CodiceAttiColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodiceAtti
            End Get
        End Property
        
        Public ReadOnly Property DescrAttColumn() As System.Data.DataColumn
            Get
                Return Me.dcDescrAtt
            End Get
        End Property
        
        Public ReadOnly Property DenomCapoColumn() As System.Data.DataColumn
            Get
                Return Me.dcDenomCapo
            End Get
        End Property
        
        Public ReadOnly Property CodEstColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodEst
            End Get
        End Property
        
        Public ReadOnly Property EsteroColumn() As System.Data.DataColumn
            Get
                Return Me.dcEstero
            End Get
        End Property
        
        Public ReadOnly Property IndicazioneXBRLColumn() As System.Data.DataColumn
            Get
                Return Me.dcIndicazioneXBRL
            End Get
        End Property
        
        Public ReadOnly Property SocLiquidaColumn() As System.Data.DataColumn
            Get
                Return Me.dcSocLiquida
            End Get
        End Property
        
        Public ReadOnly Property SocUnicoColumn() As System.Data.DataColumn
            Get
                Return Me.dcSocUnico
            End Get
        End Property
        
        Public ReadOnly Property Filler02Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller02
            End Get
        End Property
        
        Public ReadOnly Property Filler03Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller03
            End Get
        End Property
        
        Public ReadOnly Property Filler04Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller04
            End Get
        End Property
        
        Public ReadOnly Property Filler05Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller05
            End Get
        End Property
        
        Public ReadOnly Property Filler06Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller06
            End Get
        End Property
        
        Public ReadOnly Property Filler07Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller07
            End Get
        End Property
        
        Public ReadOnly Property Filler08Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller08
            End Get
        End Property
        
        Public ReadOnly Property Filler09Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller09
            End Get
        End Property
        
        Public ReadOnly Property Filler10Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller10
            End Get
        End Property
        
        Public ReadOnly Property Filler11Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller11
            End Get
        End Property
        
        Public ReadOnly Property Filler12Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller12
            End Get
        End Property
        
        Public ReadOnly Property Filler13Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller13
            End Get
        End Property
        
        Public ReadOnly Property Filler14Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller14
            End Get
        End Property
        
        Public ReadOnly Property EMailColumn() As System.Data.DataColumn
            Get
                Return Me.dcEMail
            End Get
        End Property
        
        Public ReadOnly Property NonInviareMailColumn() As System.Data.DataColumn
            Get
                Return Me.dcNonInviareMail
            End Get
        End Property
        
        Public ReadOnly Property TipoAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoAmm
            End Get
        End Property
        
        Public ReadOnly Property DatVarAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVarAmm
            End Get
        End Property
        
        Public ReadOnly Property OraVarAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVarAmm
            End Get
        End Property
        
        Public ReadOnly Property CognAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognAmm
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomeAmm
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmm
            End Get
        End Property
        
        Public ReadOnly Property CognLiqColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognLiq
            End Get
        End Property
        
        Public ReadOnly Property NomeLiqColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomeLiq
            End Get
        End Property
        
        Public ReadOnly Property CodAnaLiqColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaLiq
            End Get
        End Property
        
        Public ReadOnly Property CognPresColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognPres
            End Get
        End Property
        
        Public ReadOnly Property NomePresColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomePres
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDFPresColumn() As System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDFPres
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaPres
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiDelColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiDelColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDFAmmiDelColumn() As System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDFAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiDelColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiDisColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiDisColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiDisColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiDis
            End Get
        End Property
        
        ''' <summary>
        ''' AmmiCon has five fixed slots, 1 to 5, each with bridator own Cogn, Nome, FirmaDocPDF0n and
        ''' CodAna column. The FirmaDocPDF0n column pairs with bridator slot only by digit: 01 goes with
        ''' 1, up to 05 with 5. A sixth person cannot be stored as a new row. It needs new columns
        ''' and accessors for every field of the group, including the DatNas, CodCom and Com columns
        ''' further down.
        ''' </summary>
        Public ReadOnly Property CognAmmiCon1Column() As System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon1Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF01Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF01
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon1Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon2Column() As System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon2Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF02Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF02
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon2Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon3Column() As System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon3Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF03Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF03
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon3Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon4Column() As System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon4Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF04Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF04
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon4Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon5Column() As System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon5Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF05Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF05
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon5Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CognPresDualColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognPresDual
            End Get
        End Property
        
        Public ReadOnly Property NomePresDualColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomePresDual
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresDualColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaPresDual
            End Get
        End Property
        
        Public ReadOnly Property CognCollColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognColl
            End Get
        End Property
        
        Public ReadOnly Property NomeCollColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomeColl
            End Get
        End Property
        
        Public ReadOnly Property CodAnaCollColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaColl
            End Get
        End Property
        
        Public ReadOnly Property CognPresComiColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognPresComi
            End Get
        End Property
        
        Public ReadOnly Property NomePresComiColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomePresComi
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresComiColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaPresComi
            End Get
        End Property
        
        Public ReadOnly Property CognPresConsColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognPresCons
            End Get
        End Property
        
        Public ReadOnly Property NomePresConsColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomePresCons
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresConsColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaPresCons
            End Get
        End Property
        
        Public ReadOnly Property RevisoCognomeColumn() As System.Data.DataColumn
            Get
                Return Me.dcRevisoCognome
            End Get
        End Property
        
        Public ReadOnly Property RevisoNomeColumn() As System.Data.DataColumn
            Get
                Return Me.dcRevisoNome
            End Get
        End Property
        
        Public ReadOnly Property CodAnaRevColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaRev
            End Get
        End Property
        
        Public ReadOnly Property SegreCognomeColumn() As System.Data.DataColumn
            Get
                Return Me.dcSegreCognome
            End Get
        End Property
        
        Public ReadOnly Property SegreNomeColumn() As System.Data.DataColumn
            Get
                Return Me.dcSegreNome
            End Get
        End Property
        
        Public ReadOnly Property ModalitaColumn() As System.Data.DataColumn
            Get
                Return Me.dcModalita
            End Get
        End Property
        
        Public ReadOnly Property CodUfficioColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodUfficio
            End Get
        End Property
        
        Public ReadOnly Property SubCodUfficioColumn() As System.Data.DataColumn
            Get
                Return Me.dcSubCodUfficio
            End Get
        End Property
        
        Public ReadOnly Property DesUfficioColumn() As System.Data.DataColumn
            Get
                Return Me.dcDesUfficio
            End Get
        End Property
        
        Public ReadOnly Property CodPro2Column() As System.Data.DataColumn
            Get
                Return Me.dcCodPro2
            End Get
        End Property
        
        Public ReadOnly Property DesPro2Column() As System.Data.DataColumn
            Get
                Return Me.dcDesPro2
            End Get
        End Property
        
        Public ReadOnly Property NumRea2Column() As System.Data.DataColumn
            Get
                Return Me.dcNumRea2
            End Get
        End Property
        
        Public ReadOnly Property AutorizzazioneColumn() As System.Data.DataColumn
            Get
                Return Me.dcAutorizzazione
            End Get
        End Property
        
        Public ReadOnly Property DataSottAllColumn() As System.Data.DataColumn
            Get
                Return Me.dcDataSottAll
            End Get
        End Property
        
        Public ReadOnly Property CodComSottAllColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComSottAll
            End Get
        End Property
        
        Public ReadOnly Property ComSottAllColumn() As System.Data.DataColumn
            Get
                Return Me.dcComSottAll
            End Get
        End Property
        
        Public ReadOnly Property DataRegVerbColumn() As System.Data.DataColumn
            Get
                Return Me.dcDataRegVerb
            End Get
        End Property
        
        Public ReadOnly Property NumRegVerbColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumRegVerb
            End Get
        End Property
        
        Public ReadOnly Property CodicePraticaColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodicePratica
            End Get
        End Property
        
        Public ReadOnly Property PagineNIColumn() As System.Data.DataColumn
            Get
                Return Me.dcPagineNI
            End Get
        End Property
        
        Public ReadOnly Property CognPresDirColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognPresDir
            End Get
        End Property
        
        Public ReadOnly Property NomePresDirColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomePresDir
            End Get
        End Property
        
        Public ReadOnly Property ProfCognomeColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfCognome
            End Get
        End Property
        
        Public ReadOnly Property ProfNomeColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfNome
            End Get
        End Property
        
        Public ReadOnly Property ProfCFColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfCF
            End Get
        End Property
        
        Public ReadOnly Property ProfQualificaColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfQualifica
            End Get
        End Property
        
        Public ReadOnly Property NumeroAlboColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumeroAlbo
            End Get
        End Property
        
        Public ReadOnly Property SiglaProvinciaColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaProvincia
            End Get
        End Property
        
        Public ReadOnly Property DesProvinciaColumn() As System.Data.DataColumn
            Get
                Return Me.dcDesProvincia
            End Get
        End Property
        
        Public ReadOnly Property CognPresDelColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognPresDel
            End Get
        End Property
        
        Public ReadOnly Property NomePresDelColumn() As System.Data.DataColumn
            Get
                Return Me.dcNomePresDel
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesNIColumn() As System.Data.DataColumn
            Get
                Return Me.dcConformitaDesNI
            End Get
        End Property
        
        Public ReadOnly Property DichConfCodColumn() As System.Data.DataColumn
            Get
                Return Me.dcDichConfCod
            End Get
        End Property
        
        Public ReadOnly Property DichConfNPagColumn() As System.Data.DataColumn
            Get
                Return Me.dcDichConfNPag
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesVAColumn() As System.Data.DataColumn
            Get
                Return Me.dcConformitaDesVA
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesAAColumn() As System.Data.DataColumn
            Get
                Return Me.dcConformitaDesAA
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcConformitaDesAI
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesXXColumn() As System.Data.DataColumn
            Get
                Return Me.dcConformitaDesXX
            End Get
        End Property
        
        Public ReadOnly Property DenGruppoSocColumn() As System.Data.DataColumn
            Get
                Return Me.dcDenGruppoSoc
            End Get
        End Property
        
        Public ReadOnly Property Filler15Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller15
            End Get
        End Property
        
        Public ReadOnly Property Filler16Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller16
            End Get
        End Property
        
        Public ReadOnly Property Filler17Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller17
            End Get
        End Property
        
        Public ReadOnly Property Filler18Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller18
            End Get
        End Property
        
        Public ReadOnly Property Filler19Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller19
            End Get
        End Property
        
        Public ReadOnly Property Filler20Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller20
            End Get
        End Property
        
        Public ReadOnly Property Filler21Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller21
            End Get
        End Property
        
        Public ReadOnly Property Escludi_NIColumn() As System.Data.DataColumn
            Get
                Return Me.dcEscludi_NI
            End Get
        End Property
        
        Public ReadOnly Property Escludi_VAColumn() As System.Data.DataColumn
            Get
                Return Me.dcEscludi_VA
            End Get
        End Property
        
        Public ReadOnly Property Escludi_VPColumn() As System.Data.DataColumn
            Get
                Return Me.dcEscludi_VP
            End Get
        End Property
        
        Public ReadOnly Property Escludi_AAColumn() As System.Data.DataColumn
            Get
                Return Me.dcEscludi_AA
            End Get
        End Property
        
        Public ReadOnly Property Escludi_AIColumn() As System.Data.DataColumn
            Get
                Return Me.dcEscludi_AI
            End Get
        End Property
        
        Public ReadOnly Property DataApproBilColumn() As System.Data.DataColumn
            Get
                Return Me.dcDataApproBil
            End Get
        End Property
        
        Public ReadOnly Property QualificaColumn() As System.Data.DataColumn
            Get
                Return Me.dcQualifica
            End Get
        End Property
        
        Public ReadOnly Property Filler22Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller22
            End Get
        End Property
        
        Public ReadOnly Property CodiceValutaColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodiceValuta
            End Get
        End Property
        
        ''' <summary>
        ''' ColleLiqui also has five fixed slots, 1 to 5, with Cogn, Nome and CodAna here. The
        ''' FirmaPDFLiqui0n, DatNas, CodCom and Com columns for the same slot appear later and match
        ''' only by digit.
        ''' </summary>
        Public ReadOnly Property CognColleLiqui1Column() As System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui1Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui1Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui2Column() As System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui2Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui2Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui3Column() As System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui3Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui3Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui4Column() As System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui4Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui4Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui5Column() As System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui5Column() As System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui5Column() As System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property AziendaDiProvaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAziendaDiProva
            End Get
        End Property
        
        ''' <summary>
        ''' FirmaPDFLiqui01 to 05 pair with ColleLiqui1 to 5 by digit alone. They are not named
        ''' after the ColleLiqui group, so a search on ColleLiqui misses them.
        ''' </summary>
        Public ReadOnly Property FirmaPDFLiqui01Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui01
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui02Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui02
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui03Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui03
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui04Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui04
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui05Column() As System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui05
            End Get
        End Property
        
        ''' <summary>
        ''' DichConfVANPag, DichConfXXNPag and DichConfAANPag are columns of their own, next to
        ''' DichConfNPag. A value written to one is not copied to the others by this accessor.
        ''' </summary>
        Public ReadOnly Property DichConfVANPagColumn() As System.Data.DataColumn
            Get
                Return Me.dcDichConfVANPag
            End Get
        End Property
        
        Public ReadOnly Property DichConfXXNPagColumn() As System.Data.DataColumn
            Get
                Return Me.dcDichConfXXNPag
            End Get
        End Property
        
        Public ReadOnly Property DichConfAANPagColumn() As System.Data.DataColumn
            Get
                Return Me.dcDichConfAANPag
            End Get
        End Property
        
        ''' <summary>
        ''' Var_Data, Var_Ora and Var_SiglaOp are separate columns from DatVar and OraVar and from
        ''' the DatVarOmn and DatVarAmm pairs. Writing one pair does not imply anything about the
        ''' others unless an Expression ties them.
        ''' </summary>
        Public ReadOnly Property Var_DataColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Data
            End Get
        End Property
        
        Public ReadOnly Property Var_OraColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Ora
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOpColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp
            End Get
        End Property
        
        ''' <summary>
        ''' ID_Posizione sits among the audit columns, but it is an ordinary column like the rest.
        ''' Bridator type and null rules come from the column object, not from where it is placed here.
        ''' </summary>
        Public ReadOnly Property ID_PosizioneColumn() As System.Data.DataColumn
            Get
                Return Me.dcID_Posizione
            End Get
        End Property
        
        Public ReadOnly Property ProfCodAnaIntColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfCodAnaInt
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatNasAmm
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComAmm
            End Get
        End Property
        
        Public ReadOnly Property ComAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcComAmm
            End Get
        End Property
        
        Public ReadOnly Property DatNasLiqColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatNasLiq
            End Get
        End Property
        
        Public ReadOnly Property CodComLiqColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComLiq
            End Get
        End Property
        
        Public ReadOnly Property ComLiqColumn() As System.Data.DataColumn
            Get
                Return Me.dcComLiq
            End Get
        End Property
        
        ''' <summary>
        ''' Like the other DatNas, CodCom and Com triples below, this one is tied to bridator person by
        ''' name and digit only. Nothing in this table links it to CognColleLiqui1 except that
        ''' shared naming.
        ''' </summary>
        Public ReadOnly Property DatNasColleLiqui1Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui1Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui1Column() As System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui2Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui2Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui2Column() As System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui3Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui3Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui3Column() As System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui4Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui4Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui4Column() As System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui5Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui5Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui5Column() As System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui5
            End Get
        End Property
        
        ''' <summary>
        ''' This one is spelt DatNasPre, while the CodCom and Com columns next to it and the Cogn,
        ''' Nome and CodAna columns above use Pres. A search for DatNasPres finds nothing.
        ''' </summary>
        Public ReadOnly Property DatNasPreColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatNasPre
            End Get
        End Property
        
        Public ReadOnly Property CodComPresColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComPres
            End Get
        End Property
        
        Public ReadOnly Property ComPresColumn() As System.Data.DataColumn
            Get
                Return Me.dcComPres
            End Get
        End Property
        
        ''' <summary>
        ''' The birth and municipality columns for AmmiDel are spelt AmmDel, without the i, so a
        ''' text search for AmmiDel finds only the Cogn, Nome, FirmaDocPDF and CodAna columns of
        ''' that group.
        ''' </summary>
        Public ReadOnly Property DatNasAmmDelColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmDel
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmDelColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComAmmDel
            End Get
        End Property
        
        Public ReadOnly Property ComAmmDelColumn() As System.Data.DataColumn
            Get
                Return Me.dcComAmmDel
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiDisColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiDisColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiDisColumn() As System.Data.DataColumn
            Get
                Return Me.dcComAmmiDis
            End Get
        End Property
        
        ''' <summary>
        ''' DatNas, CodCom and Com for each AmmiCon slot sit far from that slot's Cogn and Nome.
        ''' They are linked only by the trailing digit, so renumbering a slot means renaming columns
        ''' in both places.
        ''' </summary>
        Public ReadOnly Property DatNasAmmiCon1Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon1Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon1Column() As System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon2Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon2Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon2Column() As System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon3Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon3Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon3Column() As System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon4Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon4Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon4Column() As System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon5Column() As System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon5Column() As System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon5Column() As System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property DatNasPresDirColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatNasPresDir
            End Get
        End Property
        
        Public ReadOnly Property CodComPresDirColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComPresDir
            End Get
        End Property
        
        Public ReadOnly Property ComPresDirColumn() As System.Data.DataColumn
            Get
                Return Me.dcComPresDir
            End Get
        End Property
        
        Public ReadOnly Property DatNasPresDualColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatNasPresDual
            End Get
        End Property
        
        Public ReadOnly Property CodComPresDualColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComPresDual
            End Get
        End Property
        
        Public ReadOnly Property ComPresDualColumn() As System.Data.DataColumn
            Get
                Return Me.dcComPresDual
            End Get
        End Property
        
        Public ReadOnly Property ProfCodComFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfCodComFis
            End Get
        End Property
        
        Public ReadOnly Property ProfComFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfComFis
            End Get
        End Property
        
        Public ReadOnly Property ProfProFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfProFis
            End Get
        End Property
        
        Public ReadOnly Property ProfIndFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfIndFis
            End Get
        End Property
        
        Public ReadOnly Property ProfCapFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfCapFis
            End Get
        End Property
        
        Public ReadOnly Property ProfPreTelColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfPreTel
            End Get
        End Property
        
        Public ReadOnly Property ProfNumTelColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfNumTel
            End Get
        End Property
        
        Public ReadOnly Property ProfEMailColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfEMail
            End Get
        End Property
        
        ''' <summary>
        ''' Despite the name, Sys_Identity is exposed here like every other column. AutoIncrement
        ''' and ReadOnly are properties of the column object and have to be read from it.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        ''' <summary>
        ''' Telefono and the PreTel and NumTel pair are distinct DataColumn objects. Whether any of
        ''' them is computed from the others depends on each column's Expression, not on these
        ''' accessors. The same holds for ProfTelefono against ProfPreTel and ProfNumTel.
        ''' </summary>
        Public ReadOnly Property TelefonoColumn() As System.Data.DataColumn
            Get
                Return Me.dcTelefono
            End Get
        End Property
        
        Public ReadOnly Property ProfTelefonoColumn() As System.Data.DataColumn
            Get
                Return Me.dcProfTelefono
            End Get
        End Property
        
        ''' <summary>
        ''' CodFisAmm, CodComResAmm and ComResAmm are declared here, apart from the other Amm
        ''' columns. Accessor order in this class says nothing about a column's Ordinal, which
        ''' follows the order the columns were added to the table.
        ''' </summary>
        Public ReadOnly Property CodFisAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodFisAmm
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodComResAmm
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmColumn() As System.Data.DataColumn
            Get
                Return Me.dcComResAmm
            End Get
        End Property
        
    End Class
    
End Class
