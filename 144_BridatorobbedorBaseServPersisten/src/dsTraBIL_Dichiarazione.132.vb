Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_301DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

#Region " TableSchema "

        ''' <summary>
        ''' Every accessor in this region hands back the column object held in bridator dc field and does
        ''' nothing else: it creates, checks and caches nothing. Each call returns whatever the
        ''' field holds at that moment.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                ' ReadOnly stops callers from putting a different column behind the property. The
                ' DataColumn that comes back is still the live one, so changing bridator ColumnName,
                ' DataType, AllowDBNull or MaxLength changes the schema for every user of this
                ' table.
                Return dcFLAG
            End Get
        End Property

        ''' <summary>
        ''' Passing this object to a DataRow indexer, as in row(table.DatVarColumn), reaches the
        ''' value without a lookup by name. For that reason renaming the property does not rename
        ''' the column, and changing ColumnName does not break code that goes through the property.
        ''' </summary>
        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        ''' <summary>
        ''' KeyDic, KeyRagSoc and KeyCodFis are declared here like any other column. This region
        ''' does not make them the table's PrimaryKey or give them any constraint.
        ''' </summary>
        Public ReadOnly Property KeyDicColumn() As System.Data.DataColumn
            Get
                Return dcKeyDic
            End Get
        End Property

        Public ReadOnly Property KeyRagSocColumn() As System.Data.DataColumn
            Get
                Return dcKeyRagSoc
            End Get
        End Property

        ''' <summary>
        ''' KeyCodFis and CodFis further down are two separate column objects. Nothing in this
        ''' region copies a value from one to the other, so code that fills one has to fill the
        ''' other itself if both are expected.
        ''' </summary>
        Public ReadOnly Property KeyCodFisColumn() As System.Data.DataColumn
            Get
                Return dcKeyCodFis
            End Get
        End Property

        Public ReadOnly Property TipoSocColumn() As System.Data.DataColumn
            Get
                Return dcTipoSoc
            End Get
        End Property

        Public ReadOnly Property ParIvaColumn() As System.Data.DataColumn
            Get
                Return dcParIva
            End Get
        End Property

        Public ReadOnly Property CodFisColumn() As System.Data.DataColumn
            Get
                Return dcCodFis
            End Get
        End Property

        Public ReadOnly Property SubInsColumn() As System.Data.DataColumn
            Get
                Return dcSubIns
            End Get
        End Property

        Public ReadOnly Property Denom1Column() As System.Data.DataColumn
            Get
                Return dcDenom1
            End Get
        End Property

        ''' <summary>
        ''' The Filler columns are exposed the same way as the named ones. Their numbering runs 01
        ''' to 14 in this part, then 15 to 21, with 22 on bridator own later. A new one needs a number
        ''' not yet used, because each maps to bridator own dc field.
        ''' </summary>
        Public ReadOnly Property Filler01Column() As System.Data.DataColumn
            Get
                Return dcFiller01
            End Get
        End Property

        Public ReadOnly Property ReddIrapColumn() As System.Data.DataColumn
            Get
                Return dcReddIrap
            End Get
        End Property

        Public ReadOnly Property TipoDichColumn() As System.Data.DataColumn
            Get
                Return dcTipoDich
            End Get
        End Property

        Public ReadOnly Property TipoDichIrapColumn() As System.Data.DataColumn
            Get
                Return dcTipoDichIrap
            End Get
        End Property

        Public ReadOnly Property TipoDichCNMColumn() As System.Data.DataColumn
            Get
                Return dcTipoDichCNM
            End Get
        End Property

        Public ReadOnly Property TipoDichSemp770Column() As System.Data.DataColumn
            Get
                Return dcTipoDichSemp770
            End Get
        End Property

        Public ReadOnly Property CorrIntParz770Column() As System.Data.DataColumn
            Get
                Return dcCorrIntParz770
            End Get
        End Property

        ''' <summary>
        ''' ImpDal and ImpAl are two independent columns. Nothing in this region checks one against
        ''' the other, so any ordering between them has to be enforced by the code that writes them.
        ''' </summary>
        Public ReadOnly Property ImpDalColumn() As System.Data.DataColumn
            Get
                Return dcImpDal
            End Get
        End Property

        Public ReadOnly Property ImpAlColumn() As System.Data.DataColumn
            Get
                Return dcImpAl
            End Get
        End Property

        Public ReadOnly Property SimulazioneColumn() As System.Data.DataColumn
            Get
                Return dcSimulazione
            End Get
        End Property

        ''' <summary>
        ''' Each of the three Prg columns sits apart from the TipoDich column it is named after.
        ''' Writing a TipoDich value leaves the matching Prg column as it was.
        ''' </summary>
        Public ReadOnly Property PrgTipoDichCNMColumn() As System.Data.DataColumn
            Get
                Return dcPrgTipoDichCNM
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichIrapColumn() As System.Data.DataColumn
            Get
                Return dcPrgTipoDichIrap
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichRedColumn() As System.Data.DataColumn
            Get
                Return dcPrgTipoDichRed
            End Get
        End Property

        ''' <summary>
        ''' DatVarOmn and OraVarOmn are separate columns, like DatVar and OraVar above. A reader
        ''' that needs both parts has to read both columns.
        ''' </summary>
        Public ReadOnly Property DatVarOmnColumn() As System.Data.DataColumn
            Get
                Return dcDatVarOmn
            End Get
        End Property

        Public ReadOnly Property OraVarOmnColumn() As System.Data.DataColumn
            Get
                Return dcOraVarOmn
            End Get
        End Property

        Public ReadOnly Property CodAnagColumn() As System.Data.DataColumn
            Get
                Return dcCodAnag
            End Get
        End Property

        Public ReadOnly Property NoGestAnagColumn() As System.Data.DataColumn
            Get
                Return dcNoGestAnag
            End Get
        End Property

        ''' <summary>
        ''' The registered-office columns run from CodComLeg to CapLeg. PreTel and NumTel follow
        ''' them, and Telefono is declared far below as a column of bridator own.
        ''' </summary>
        Public ReadOnly Property CodComLegColumn() As System.Data.DataColumn
            Get
                Return dcCodComLeg
            End Get
        End Property

        Public ReadOnly Property ComLegColumn() As System.Data.DataColumn
            Get
                Return dcComLeg
            End Get
        End Property

        Public ReadOnly Property ProLegColumn() As System.Data.DataColumn
            Get
                Return dcProLeg
            End Get
        End Property

        Public ReadOnly Property IndLegColumn() As System.Data.DataColumn
            Get
                Return dcIndLeg
            End Get
        End Property

        Public ReadOnly Property CapLegColumn() As System.Data.DataColumn
            Get
                Return dcCapLeg
            End Get
        End Property

        Public ReadOnly Property PreTelColumn() As System.Data.DataColumn
            Get
                Return dcPreTel
            End Get
        End Property

        Public ReadOnly Property NumTelColumn() As System.Data.DataColumn
            Get
                Return dcNumTel
            End Get
        End Property

        ''' <summary>
        ''' CodPro1, DesPro1 and NumRea1 form one set, and CodPro2, DesPro2 and NumRea2 form a
        ''' second set further down. The two sets share no column, so code that handles one set has
        ''' to handle the other separately.
        ''' </summary>
        Public ReadOnly Property CodPro1Column() As System.Data.DataColumn
            Get
                Return dcCodPro1
            End Get
        End Property

        Public ReadOnly Property DesPro1Column() As System.Data.DataColumn
            Get
                Return dcDesPro1
            End Get
        End Property

        Public ReadOnly Property NumRea1Column() As System.Data.DataColumn
            Get
                Return dcNumRea1
            End Get
        End Property

        ''' <summary>
        ''' CapSocEuro and CapVersEuro are distinct columns. Nothing here relates the two values or
        ''' checks one against the other.
        ''' </summary>
        Public ReadOnly Property CapSocEuroColumn() As System.Data.DataColumn
            Get
                Return dcCapSocEuro
            End Get
        End Property

        Public ReadOnly Property NumAzioniColumn() As System.Data.DataColumn
            Get
                Return dcNumAzioni
            End Get
        End Property

        Public ReadOnly Property SotCapitaleColumn() As System.Data.DataColumn
            Get
                Return dcSotCapitale
            End Get
        End Property

        Public ReadOnly Property CapVersEuroColumn() As System.Data.DataColumn
            Get
                Return dcCapVersEuro
            End Get
        End Property

        Public ReadOnly Property ComCamComColumn() As System.Data.DataColumn
            Get
                Return dcComCamCom
            End Get
        End Property

        Public ReadOnly Property NomeTribColumn() As System.Data.DataColumn
            Get
                Return dcNomeTrib
            End Get
        End Property

        Public ReadOnly Property QuotaBorsaColumn() As System.Data.DataColumn
            Get
                Return dcQuotaBorsa
            End Get
        End Property

        Public ReadOnly Property AlboCooperativoColumn() As System.Data.DataColumn
            Get
                Return dcAlboCooperativo
            End Get
        End Property

        Public ReadOnly Property SocDirColumn() As System.Data.DataColumn
            Get
                Return dcSocDir
            End Get
        End Property

        Public ReadOnly Property CodiceAttiColumn() As System.Data.DataColumn
            Get
                Return dcCodiceAtti
            End Get
        End Property

        Public ReadOnly Property DescrAttColumn() As System.Data.DataColumn
            Get
                Return dcDescrAtt
            End Get
        End Property

        Public ReadOnly Property DenomCapoColumn() As System.Data.DataColumn
            Get
                Return dcDenomCapo
            End Get
        End Property

        Public ReadOnly Property CodEstColumn() As System.Data.DataColumn
            Get
                Return dcCodEst
            End Get
        End Property

        Public ReadOnly Property EsteroColumn() As System.Data.DataColumn
            Get
                Return dcEstero
            End Get
        End Property

        Public ReadOnly Property IndicazioneXBRLColumn() As System.Data.DataColumn
            Get
                Return dcIndicazioneXBRL
            End Get
        End Property

        Public ReadOnly Property SocLiquidaColumn() As System.Data.DataColumn
            Get
                Return dcSocLiquida
            End Get
        End Property

        Public ReadOnly Property SocUnicoColumn() As System.Data.DataColumn
            Get
                Return dcSocUnico
            End Get
        End Property

        Public ReadOnly Property Filler02Column() As System.Data.DataColumn
            Get
                Return dcFiller02
            End Get
        End Property

        Public ReadOnly Property Filler03Column() As System.Data.DataColumn
            Get
                Return dcFiller03
            End Get
        End Property

        Public ReadOnly Property Filler04Column() As System.Data.DataColumn
            Get
                Return dcFiller04
            End Get
        End Property

        Public ReadOnly Property Filler05Column() As System.Data.DataColumn
            Get
                Return dcFiller05
            End Get
        End Property

        Public ReadOnly Property Filler06Column() As System.Data.DataColumn
            Get
                Return dcFiller06
            End Get
        End Property

        Public ReadOnly Property Filler07Column() As System.Data.DataColumn
            Get
                Return dcFiller07
            End Get
        End Property

        Public ReadOnly Property Filler08Column() As System.Data.DataColumn
            Get
                Return dcFiller08
            End Get
        End Property

        Public ReadOnly Property Filler09Column() As System.Data.DataColumn
            Get
                Return dcFiller09
            End Get
        End Property

        Public ReadOnly Property Filler10Column() As System.Data.DataColumn
            Get
                Return dcFiller10
            End Get
        End Property

        Public ReadOnly Property Filler11Column() As System.Data.DataColumn
            Get
                Return dcFiller11
            End Get
        End Property

        Public ReadOnly Property Filler12Column() As System.Data.DataColumn
            Get
                Return dcFiller12
            End Get
        End Property

        Public ReadOnly Property Filler13Column() As System.Data.DataColumn
            Get
                Return dcFiller13
            End Get
        End Property

        Public ReadOnly Property Filler14Column() As System.Data.DataColumn
            Get
                Return dcFiller14
            End Get
        End Property

        Public ReadOnly Property EMailColumn() As System.Data.DataColumn
            Get
                Return dcEMail
            End Get
        End Property

        Public ReadOnly Property NonInviareMailColumn() As System.Data.DataColumn
            Get
                Return dcNonInviareMail
            End Get
        End Property

        Public ReadOnly Property TipoAmmColumn() As System.Data.DataColumn
            Get
                Return dcTipoAmm
            End Get
        End Property

        Public ReadOnly Property DatVarAmmColumn() As System.Data.DataColumn
            Get
                Return dcDatVarAmm
            End Get
        End Property

        Public ReadOnly Property OraVarAmmColumn() As System.Data.DataColumn
            Get
                Return dcOraVarAmm
            End Get
        End Property

        ''' <summary>
        ''' CognAmm, NomeAmm and CodAnaAmm open the person groups. The DatNas, CodCom and Com
        ''' columns for the same group are declared much further down, and CodFisAmm is the very
        ''' last column in the region. Adding or removing a field for a group therefore means
        ''' touching more than one place.
        ''' </summary>
        Public ReadOnly Property CognAmmColumn() As System.Data.DataColumn
            Get
                Return dcCognAmm
            End Get
        End Property

        Public ReadOnly Property NomeAmmColumn() As System.Data.DataColumn
            Get
                Return dcNomeAmm
            End Get
        End Property

        Public ReadOnly Property CodAnaAmmColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaAmm
            End Get
        End Property

        Public ReadOnly Property CognLiqColumn() As System.Data.DataColumn
            Get
                Return dcCognLiq
            End Get
        End Property

        Public ReadOnly Property NomeLiqColumn() As System.Data.DataColumn
            Get
                Return dcNomeLiq
            End Get
        End Property

        Public ReadOnly Property CodAnaLiqColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaLiq
            End Get
        End Property

        Public ReadOnly Property CognPresColumn() As System.Data.DataColumn
            Get
                Return dcCognPres
            End Get
        End Property

        Public ReadOnly Property NomePresColumn() As System.Data.DataColumn
            Get
                Return dcNomePres
            End Get
        End Property

        ''' <summary>
        ''' In the Pres and AmmiDel groups the signature column carries the group name, as
        ''' FirmaDocPDFPres and FirmaDocPDFAmmiDel do. The AmmiDis group has no such column in this
        ''' region.
        ''' </summary>
        Public ReadOnly Property FirmaDocPDFPresColumn() As System.Data.DataColumn
            Get
                Return dcFirmaDocPDFPres
            End Get
        End Property

        Public ReadOnly Property CodAnaPresColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaPres
            End Get
        End Property

        Public ReadOnly Property CognAmmiDelColumn() As System.Data.DataColumn
            Get
                Return dcCognAmmiDel
            End Get
        End Property

        Public ReadOnly Property NomeAmmiDelColumn() As System.Data.DataColumn
            Get
                Return dcNomeAmmiDel
            End Get
        End Property

        Public ReadOnly Property FirmaDocPDFAmmiDelColumn() As System.Data.DataColumn
            Get
                Return dcFirmaDocPDFAmmiDel
            End Get
        End Property

        Public ReadOnly Property CodAnaAmmiDelColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaAmmiDel
            End Get
        End Property

        Public ReadOnly Property CognAmmiDisColumn() As System.Data.DataColumn
            Get
                Return dcCognAmmiDis
            End Get
        End Property

        Public ReadOnly Property NomeAmmiDisColumn() As System.Data.DataColumn
            Get
                Return dcNomeAmmiDis
            End Get
        End Property

        Public ReadOnly Property CodAnaAmmiDisColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaAmmiDis
            End Get
        End Property

        ''' <summary>
        ''' The AmmiCon groups repeat one layout for slots 1 to 5: Cogn, Nome, a FirmaDocPDF column,
        ''' then CodAna. The signature column is numbered 01 to 05 rather than named after the slot,
        ''' so FirmaDocPDF03 is the one placed in the AmmiCon3 group.
        ''' </summary>
        Public ReadOnly Property CognAmmiCon1Column() As System.Data.DataColumn
            Get
                Return dcCognAmmiCon1
            End Get
        End Property

        Public ReadOnly Property NomeAmmiCon1Column() As System.Data.DataColumn
            Get
                Return dcNomeAmmiCon1
            End Get
        End Property

        ''' <summary>
        ''' FirmaDocPDF01 is placed between NomeAmmiCon1 and CodAnaAmmiCon1. A new slot 6 would have
        ''' to follow the same pattern, using FirmaDocPDF06 and bridator own dc fields.
        ''' </summary>
        Public ReadOnly Property FirmaDocPDF01Column() As System.Data.DataColumn
            Get
                Return dcFirmaDocPDF01
            End Get
        End Property

        Public ReadOnly Property CodAnaAmmiCon1Column() As System.Data.DataColumn
            Get
                Return dcCodAnaAmmiCon1
            End Get
        End Property

        Public ReadOnly Property CognAmmiCon2Column() As System.Data.DataColumn
            Get
                Return dcCognAmmiCon2
            End Get
        End Property

        Public ReadOnly Property NomeAmmiCon2Column() As System.Data.DataColumn
            Get
                Return dcNomeAmmiCon2
            End Get
        End Property

        Public ReadOnly Property FirmaDocPDF02Column() As System.Data.DataColumn
            Get
                Return dcFirmaDocPDF02
            End Get
        End Property

        Public ReadOnly Property CodAnaAmmiCon2Column() As System.Data.DataColumn
            Get
                Return dcCodAnaAmmiCon2
            End Get
        End Property

        Public ReadOnly Property CognAmmiCon3Column() As System.Data.DataColumn
            Get
                Return dcCognAmmiCon3
            End Get
        End Property

        Public ReadOnly Property NomeAmmiCon3Column() As System.Data.DataColumn
            Get
                Return dcNomeAmmiCon3
            End Get
        End Property

        Public ReadOnly Property FirmaDocPDF03Column() As System.Data.DataColumn
            Get
                Return dcFirmaDocPDF03
            End Get
        End Property

        Public ReadOnly Property CodAnaAmmiCon3Column() As System.Data.DataColumn
            Get
                Return dcCodAnaAmmiCon3
            End Get
        End Property

        Public ReadOnly Property CognAmmiCon4Column() As System.Data.DataColumn
            Get
                Return dcCognAmmiCon4
            End Get
        End Property

        Public ReadOnly Property NomeAmmiCon4Column() As System.Data.DataColumn
            Get
                Return dcNomeAmmiCon4
            End Get
        End Property

        Public ReadOnly Property FirmaDocPDF04Column() As System.Data.DataColumn
            Get
                Return dcFirmaDocPDF04
            End Get
        End Property

        Public ReadOnly Property CodAnaAmmiCon4Column() As System.Data.DataColumn
            Get
                Return dcCodAnaAmmiCon4
            End Get
        End Property

        Public ReadOnly Property CognAmmiCon5Column() As System.Data.DataColumn
            Get
                Return dcCognAmmiCon5
            End Get
        End Property

        Public ReadOnly Property NomeAmmiCon5Column() As System.Data.DataColumn
            Get
                Return dcNomeAmmiCon5
            End Get
        End Property

        Public ReadOnly Property FirmaDocPDF05Column() As System.Data.DataColumn
            Get
                Return dcFirmaDocPDF05
            End Get
        End Property

        Public ReadOnly Property CodAnaAmmiCon5Column() As System.Data.DataColumn
            Get
                Return dcCodAnaAmmiCon5
            End Get
        End Property

        ''' <summary>
        ''' PresDual, Coll, PresComi, PresCons and the Reviso/CodAnaRev set each declare three
        ''' columns: surname, first name and CodAna. None of them has a signature column here.
        ''' </summary>
        Public ReadOnly Property CognPresDualColumn() As System.Data.DataColumn
            Get
                Return dcCognPresDual
            End Get
        End Property

        Public ReadOnly Property NomePresDualColumn() As System.Data.DataColumn
            Get
                Return dcNomePresDual
            End Get
        End Property

        Public ReadOnly Property CodAnaPresDualColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaPresDual
            End Get
        End Property

        Public ReadOnly Property CognCollColumn() As System.Data.DataColumn
            Get
                Return dcCognColl
            End Get
        End Property

        Public ReadOnly Property NomeCollColumn() As System.Data.DataColumn
            Get
                Return dcNomeColl
            End Get
        End Property

        Public ReadOnly Property CodAnaCollColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaColl
            End Get
        End Property

        Public ReadOnly Property CognPresComiColumn() As System.Data.DataColumn
            Get
                Return dcCognPresComi
            End Get
        End Property

        Public ReadOnly Property NomePresComiColumn() As System.Data.DataColumn
            Get
                Return dcNomePresComi
            End Get
        End Property

        Public ReadOnly Property CodAnaPresComiColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaPresComi
            End Get
        End Property

        Public ReadOnly Property CognPresConsColumn() As System.Data.DataColumn
            Get
                Return dcCognPresCons
            End Get
        End Property

        Public ReadOnly Property NomePresConsColumn() As System.Data.DataColumn
            Get
                Return dcNomePresCons
            End Get
        End Property

        Public ReadOnly Property CodAnaPresConsColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaPresCons
            End Get
        End Property

        Public ReadOnly Property RevisoCognomeColumn() As System.Data.DataColumn
            Get
                Return dcRevisoCognome
            End Get
        End Property

        Public ReadOnly Property RevisoNomeColumn() As System.Data.DataColumn
            Get
                Return dcRevisoNome
            End Get
        End Property

        Public ReadOnly Property CodAnaRevColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaRev
            End Get
        End Property

        ''' <summary>
        ''' SegreCognome and SegreNome have no CodAna column beside them in this region.
        ''' </summary>
        Public ReadOnly Property SegreCognomeColumn() As System.Data.DataColumn
            Get
                Return dcSegreCognome
            End Get
        End Property

        Public ReadOnly Property SegreNomeColumn() As System.Data.DataColumn
            Get
                Return dcSegreNome
            End Get
        End Property

        Public ReadOnly Property ModalitaColumn() As System.Data.DataColumn
            Get
                Return dcModalita
            End Get
        End Property

        ''' <summary>
        ''' CodUfficio, SubCodUfficio and DesUfficio are three separate columns. Nothing here
        ''' derives the description from the codes.
        ''' </summary>
        Public ReadOnly Property CodUfficioColumn() As System.Data.DataColumn
            Get
                Return dcCodUfficio
            End Get
        End Property

        Public ReadOnly Property SubCodUfficioColumn() As System.Data.DataColumn
            Get
                Return dcSubCodUfficio
            End Get
        End Property

        Public ReadOnly Property DesUfficioColumn() As System.Data.DataColumn
            Get
                Return dcDesUfficio
            End Get
        End Property

        Public ReadOnly Property CodPro2Column() As System.Data.DataColumn
            Get
                Return dcCodPro2
            End Get
        End Property

        Public ReadOnly Property DesPro2Column() As System.Data.DataColumn
            Get
                Return dcDesPro2
            End Get
        End Property

        Public ReadOnly Property NumRea2Column() As System.Data.DataColumn
            Get
                Return dcNumRea2
            End Get
        End Property

        Public ReadOnly Property AutorizzazioneColumn() As System.Data.DataColumn
            Get
                Return dcAutorizzazione
            End Get
        End Property

        Public ReadOnly Property DataSottAllColumn() As System.Data.DataColumn
            Get
                Return dcDataSottAll
            End Get
        End Property

        Public ReadOnly Property CodComSottAllColumn() As System.Data.DataColumn
            Get
                Return dcCodComSottAll
            End Get
        End Property

        Public ReadOnly Property ComSottAllColumn() As System.Data.DataColumn
            Get
                Return dcComSottAll
            End Get
        End Property

        Public ReadOnly Property DataRegVerbColumn() As System.Data.DataColumn
            Get
                Return dcDataRegVerb
            End Get
        End Property

        Public ReadOnly Property NumRegVerbColumn() As System.Data.DataColumn
            Get
                Return dcNumRegVerb
            End Get
        End Property

        Public ReadOnly Property CodicePraticaColumn() As System.Data.DataColumn
            Get
                Return dcCodicePratica
            End Get
        End Property

        Public ReadOnly Property PagineNIColumn() As System.Data.DataColumn
            Get
                Return dcPagineNI
            End Get
        End Property

        ''' <summary>
        ''' CognPresDir and NomePresDir stand without a CodAna column. Their DatNas, CodCom and Com
        ''' columns are declared further down.
        ''' </summary>
        Public ReadOnly Property CognPresDirColumn() As System.Data.DataColumn
            Get
                Return dcCognPresDir
            End Get
        End Property

        Public ReadOnly Property NomePresDirColumn() As System.Data.DataColumn
            Get
                Return dcNomePresDir
            End Get
        End Property

        Public ReadOnly Property ProfCognomeColumn() As System.Data.DataColumn
            Get
                Return dcProfCognome
            End Get
        End Property

        Public ReadOnly Property ProfNomeColumn() As System.Data.DataColumn
            Get
                Return dcProfNome
            End Get
        End Property

        Public ReadOnly Property ProfCFColumn() As System.Data.DataColumn
            Get
                Return dcProfCF
            End Get
        End Property

        Public ReadOnly Property ProfQualificaColumn() As System.Data.DataColumn
            Get
                Return dcProfQualifica
            End Get
        End Property

        Public ReadOnly Property NumeroAlboColumn() As System.Data.DataColumn
            Get
                Return dcNumeroAlbo
            End Get
        End Property

        Public ReadOnly Property SiglaProvinciaColumn() As System.Data.DataColumn
            Get
                Return dcSiglaProvincia
            End Get
        End Property

        Public ReadOnly Property DesProvinciaColumn() As System.Data.DataColumn
            Get
                Return dcDesProvincia
            End Get
        End Property

        Public ReadOnly Property CognPresDelColumn() As System.Data.DataColumn
            Get
                Return dcCognPresDel
            End Get
        End Property

        Public ReadOnly Property NomePresDelColumn() As System.Data.DataColumn
            Get
                Return dcNomePresDel
            End Get
        End Property

        ''' <summary>
        ''' Each Conformita column pairs by suffix with other columns: DichConfCod and DichConfNPag
        ''' after ConformitaDesNI, and the DichConf…NPag set for VA, XX and AA further down. These
        ''' pairings follow from the names and order only; this region ties no values together.
        ''' </summary>
        Public ReadOnly Property ConformitaDesNIColumn() As System.Data.DataColumn
            Get
                Return dcConformitaDesNI
            End Get
        End Property

        Public ReadOnly Property DichConfCodColumn() As System.Data.DataColumn
            Get
                Return dcDichConfCod
            End Get
        End Property

        Public ReadOnly Property DichConfNPagColumn() As System.Data.DataColumn
            Get
                Return dcDichConfNPag
            End Get
        End Property

        Public ReadOnly Property ConformitaDesVAColumn() As System.Data.DataColumn
            Get
                Return dcConformitaDesVA
            End Get
        End Property

        Public ReadOnly Property ConformitaDesAAColumn() As System.Data.DataColumn
            Get
                Return dcConformitaDesAA
            End Get
        End Property

        Public ReadOnly Property ConformitaDesAIColumn() As System.Data.DataColumn
            Get
                Return dcConformitaDesAI
            End Get
        End Property

        Public ReadOnly Property ConformitaDesXXColumn() As System.Data.DataColumn
            Get
                Return dcConformitaDesXX
            End Get
        End Property

        Public ReadOnly Property DenGruppoSocColumn() As System.Data.DataColumn
            Get
                Return dcDenGruppoSoc
            End Get
        End Property

        Public ReadOnly Property Filler15Column() As System.Data.DataColumn
            Get
                Return dcFiller15
            End Get
        End Property

        Public ReadOnly Property Filler16Column() As System.Data.DataColumn
            Get
                Return dcFiller16
            End Get
        End Property

        Public ReadOnly Property Filler17Column() As System.Data.DataColumn
            Get
                Return dcFiller17
            End Get
        End Property

        Public ReadOnly Property Filler18Column() As System.Data.DataColumn
            Get
                Return dcFiller18
            End Get
        End Property

        Public ReadOnly Property Filler19Column() As System.Data.DataColumn
            Get
                Return dcFiller19
            End Get
        End Property

        Public ReadOnly Property Filler20Column() As System.Data.DataColumn
            Get
                Return dcFiller20
            End Get
        End Property

        Public ReadOnly Property Filler21Column() As System.Data.DataColumn
            Get
                Return dcFiller21
            End Get
        End Property

        ''' <summary>
        ''' The Escludi columns use the suffixes NI, VA, VP, AA and AI. VP is the only one of these
        ''' with no Conformita column in this region.
        ''' </summary>
        Public ReadOnly Property Escludi_NIColumn() As System.Data.DataColumn
            Get
                Return dcEscludi_NI
            End Get
        End Property

        Public ReadOnly Property Escludi_VAColumn() As System.Data.DataColumn
            Get
                Return dcEscludi_VA
            End Get
        End Property

        Public ReadOnly Property Escludi_VPColumn() As System.Data.DataColumn
            Get
                Return dcEscludi_VP
            End Get
        End Property

        Public ReadOnly Property Escludi_AAColumn() As System.Data.DataColumn
            Get
                Return dcEscludi_AA
            End Get
        End Property

        Public ReadOnly Property Escludi_AIColumn() As System.Data.DataColumn
            Get
                Return dcEscludi_AI
            End Get
        End Property

        Public ReadOnly Property DataApproBilColumn() As System.Data.DataColumn
            Get
                Return dcDataApproBil
            End Get
        End Property

        Public ReadOnly Property QualificaColumn() As System.Data.DataColumn
            Get
                Return dcQualifica
            End Get
        End Property

        Public ReadOnly Property Filler22Column() As System.Data.DataColumn
            Get
                Return dcFiller22
            End Get
        End Property

        Public ReadOnly Property CodiceValutaColumn() As System.Data.DataColumn
            Get
                Return dcCodiceValuta
            End Get
        End Property

        ''' <summary>
        ''' The ColleLiqui groups follow the five-slot pattern of the AmmiCon groups, but with no
        ''' signature column inside each group. Their signatures are FirmaPDFLiqui01 to 05, declared
        ''' together after AziendaDiProva and matched to a slot by number.
        ''' </summary>
        Public ReadOnly Property CognColleLiqui1Column() As System.Data.DataColumn
            Get
                Return dcCognColleLiqui1
            End Get
        End Property

        Public ReadOnly Property NomeColleLiqui1Column() As System.Data.DataColumn
            Get
                Return dcNomeColleLiqui1
            End Get
        End Property

        Public ReadOnly Property CodAnaColleLiqui1Column() As System.Data.DataColumn
            Get
                Return dcCodAnaColleLiqui1
            End Get
        End Property

        Public ReadOnly Property CognColleLiqui2Column() As System.Data.DataColumn
            Get
                Return dcCognColleLiqui2
            End Get
        End Property

        Public ReadOnly Property NomeColleLiqui2Column() As System.Data.DataColumn
            Get
                Return dcNomeColleLiqui2
            End Get
        End Property

        Public ReadOnly Property CodAnaColleLiqui2Column() As System.Data.DataColumn
            Get
                Return dcCodAnaColleLiqui2
            End Get
        End Property

        Public ReadOnly Property CognColleLiqui3Column() As System.Data.DataColumn
            Get
                Return dcCognColleLiqui3
            End Get
        End Property

        Public ReadOnly Property NomeColleLiqui3Column() As System.Data.DataColumn
            Get
                Return dcNomeColleLiqui3
            End Get
        End Property

        Public ReadOnly Property CodAnaColleLiqui3Column() As System.Data.DataColumn
            Get
                Return dcCodAnaColleLiqui3
            End Get
        End Property

        Public ReadOnly Property CognColleLiqui4Column() As System.Data.DataColumn
            Get
                Return dcCognColleLiqui4
            End Get
        End Property

        Public ReadOnly Property NomeColleLiqui4Column() As System.Data.DataColumn
            Get
                Return dcNomeColleLiqui4
            End Get
        End Property

        Public ReadOnly Property CodAnaColleLiqui4Column() As System.Data.DataColumn
            Get
                Return dcCodAnaColleLiqui4
            End Get
        End Property

        Public ReadOnly Property CognColleLiqui5Column() As System.Data.DataColumn
            Get
                Return dcCognColleLiqui5
            End Get
        End Property

        Public ReadOnly Property NomeColleLiqui5Column() As System.Data.DataColumn
            Get
                Return dcNomeColleLiqui5
            End Get
        End Property

        Public ReadOnly Property CodAnaColleLiqui5Column() As System.Data.DataColumn
            Get
                Return dcCodAnaColleLiqui5
            End Get
        End Property

        Public ReadOnly Property AziendaDiProvaColumn() As System.Data.DataColumn
            Get
                Return dcAziendaDiProva
            End Get
        End Property

        ''' <summary>
        ''' FirmaPDFLiqui01 goes with the ColleLiqui1 group by number only. Keep that numbering if
        ''' slots are ever added or renumbered.
        ''' </summary>
        Public ReadOnly Property FirmaPDFLiqui01Column() As System.Data.DataColumn
            Get
                Return dcFirmaPDFLiqui01
            End Get
        End Property

        Public ReadOnly Property FirmaPDFLiqui02Column() As System.Data.DataColumn
            Get
                Return dcFirmaPDFLiqui02
            End Get
        End Property

        Public ReadOnly Property FirmaPDFLiqui03Column() As System.Data.DataColumn
            Get
                Return dcFirmaPDFLiqui03
            End Get
        End Property

        Public ReadOnly Property FirmaPDFLiqui04Column() As System.Data.DataColumn
            Get
                Return dcFirmaPDFLiqui04
            End Get
        End Property

        Public ReadOnly Property FirmaPDFLiqui05Column() As System.Data.DataColumn
            Get
                Return dcFirmaPDFLiqui05
            End Get
        End Property

        ''' <summary>
        ''' DichConfVANPag, DichConfXXNPag and DichConfAANPag are separate from DichConfNPag above.
        ''' Each suffix has bridator own page-count column.
        ''' </summary>
        Public ReadOnly Property DichConfVANPagColumn() As System.Data.DataColumn
            Get
                Return dcDichConfVANPag
            End Get
        End Property

        Public ReadOnly Property DichConfXXNPagColumn() As System.Data.DataColumn
            Get
                Return dcDichConfXXNPag
            End Get
        End Property

        Public ReadOnly Property DichConfAANPagColumn() As System.Data.DataColumn
            Get
                Return dcDichConfAANPag
            End Get
        End Property

        ''' <summary>
        ''' Var_Data, Var_Ora and Var_SiglaOp are distinct from DatVar and OraVar declared at the
        ''' top. Writing one pair leaves the other unchanged.
        ''' </summary>
        Public ReadOnly Property Var_DataColumn() As System.Data.DataColumn
            Get
                Return dcVar_Data
            End Get
        End Property

        Public ReadOnly Property Var_OraColumn() As System.Data.DataColumn
            Get
                Return dcVar_Ora
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOpColumn() As System.Data.DataColumn
            Get
                Return dcVar_SiglaOp
            End Get
        End Property

        Public ReadOnly Property ID_PosizioneColumn() As System.Data.DataColumn
            Get
                Return dcID_Posizione
            End Get
        End Property

        Public ReadOnly Property ProfCodAnaIntColumn() As System.Data.DataColumn
            Get
                Return dcProfCodAnaInt
            End Get
        End Property

        ''' <summary>
        ''' From here down, each person group gets three more columns, DatNas, CodCom and Com, in
        ''' the same slot order used above. For example, DatNasAmmiCon3, CodComAmmiCon3 and
        ''' ComAmmiCon3 belong with CognAmmiCon3.
        ''' </summary>
        Public ReadOnly Property DatNasAmmColumn() As System.Data.DataColumn
            Get
                Return dcDatNasAmm
            End Get
        End Property

        Public ReadOnly Property CodComAmmColumn() As System.Data.DataColumn
            Get
                Return dcCodComAmm
            End Get
        End Property

        Public ReadOnly Property ComAmmColumn() As System.Data.DataColumn
            Get
                Return dcComAmm
            End Get
        End Property

        Public ReadOnly Property DatNasLiqColumn() As System.Data.DataColumn
            Get
                Return dcDatNasLiq
            End Get
        End Property

        Public ReadOnly Property CodComLiqColumn() As System.Data.DataColumn
            Get
                Return dcCodComLiq
            End Get
        End Property

        Public ReadOnly Property ComLiqColumn() As System.Data.DataColumn
            Get
                Return dcComLiq
            End Get
        End Property

        Public ReadOnly Property DatNasColleLiqui1Column() As System.Data.DataColumn
            Get
                Return dcDatNasColleLiqui1
            End Get
        End Property

        Public ReadOnly Property CodComColleLiqui1Column() As System.Data.DataColumn
            Get
                Return dcCodComColleLiqui1
            End Get
        End Property

        Public ReadOnly Property ComColleLiqui1Column() As System.Data.DataColumn
            Get
                Return dcComColleLiqui1
            End Get
        End Property

        Public ReadOnly Property DatNasColleLiqui2Column() As System.Data.DataColumn
            Get
                Return dcDatNasColleLiqui2
            End Get
        End Property

        Public ReadOnly Property CodComColleLiqui2Column() As System.Data.DataColumn
            Get
                Return dcCodComColleLiqui2
            End Get
        End Property

        Public ReadOnly Property ComColleLiqui2Column() As System.Data.DataColumn
            Get
                Return dcComColleLiqui2
            End Get
        End Property

        Public ReadOnly Property DatNasColleLiqui3Column() As System.Data.DataColumn
            Get
                Return dcDatNasColleLiqui3
            End Get
        End Property

        Public ReadOnly Property CodComColleLiqui3Column() As System.Data.DataColumn
            Get
                Return dcCodComColleLiqui3
            End Get
        End Property

        Public ReadOnly Property ComColleLiqui3Column() As System.Data.DataColumn
            Get
                Return dcComColleLiqui3
            End Get
        End Property

        Public ReadOnly Property DatNasColleLiqui4Column() As System.Data.DataColumn
            Get
                Return dcDatNasColleLiqui4
            End Get
        End Property

        Public ReadOnly Property CodComColleLiqui4Column() As System.Data.DataColumn
            Get
                Return dcCodComColleLiqui4
            End Get
        End Property

        Public ReadOnly Property ComColleLiqui4Column() As System.Data.DataColumn
            Get
                Return dcComColleLiqui4
            End Get
        End Property

        Public ReadOnly Property DatNasColleLiqui5Column() As System.Data.DataColumn
            Get
                Return dcDatNasColleLiqui5
            End Get
        End Property

        Public ReadOnly Property CodComColleLiqui5Column() As System.Data.DataColumn
            Get
                Return dcCodComColleLiqui5
            End Get
        End Property

        Public ReadOnly Property ComColleLiqui5Column() As System.Data.DataColumn
            Get
                Return dcComColleLiqui5
            End Get
        End Property

        ''' <summary>
        ''' The Pres group's columns are named DatNasPre but CodComPres and ComPres. Go by these
        ''' names as they stand when looking the columns up.
        ''' </summary>
        Public ReadOnly Property DatNasPreColumn() As System.Data.DataColumn
            Get
                Return dcDatNasPre
            End Get
        End Property

        Public ReadOnly Property CodComPresColumn() As System.Data.DataColumn
            Get
                Return dcCodComPres
            End Get
        End Property

        Public ReadOnly Property ComPresColumn() As System.Data.DataColumn
            Get
                Return dcComPres
            End Get
        End Property

        ''' <summary>
        ''' The AmmiDel set is named DatNasAmmDel, CodComAmmDel and ComAmmDel, with Amm rather than
        ''' Ammi. They still sit in the position of the AmmiDel group.
        ''' </summary>
        Public ReadOnly Property DatNasAmmDelColumn() As System.Data.DataColumn
            Get
                Return dcDatNasAmmDel
            End Get
        End Property

        Public ReadOnly Property CodComAmmDelColumn() As System.Data.DataColumn
            Get
                Return dcCodComAmmDel
            End Get
        End Property

        Public ReadOnly Property ComAmmDelColumn() As System.Data.DataColumn
            Get
                Return dcComAmmDel
            End Get
        End Property

        Public ReadOnly Property DatNasAmmiDisColumn() As System.Data.DataColumn
            Get
                Return dcDatNasAmmiDis
            End Get
        End Property

        Public ReadOnly Property CodComAmmiDisColumn() As System.Data.DataColumn
            Get
                Return dcCodComAmmiDis
            End Get
        End Property

        Public ReadOnly Property ComAmmiDisColumn() As System.Data.DataColumn
            Get
                Return dcComAmmiDis
            End Get
        End Property

        Public ReadOnly Property DatNasAmmiCon1Column() As System.Data.DataColumn
            Get
                Return dcDatNasAmmiCon1
            End Get
        End Property

        Public ReadOnly Property CodComAmmiCon1Column() As System.Data.DataColumn
            Get
                Return dcCodComAmmiCon1
            End Get
        End Property

        Public ReadOnly Property ComAmmiCon1Column() As System.Data.DataColumn
            Get
                Return dcComAmmiCon1
            End Get
        End Property

        Public ReadOnly Property DatNasAmmiCon2Column() As System.Data.DataColumn
            Get
                Return dcDatNasAmmiCon2
            End Get
        End Property

        Public ReadOnly Property CodComAmmiCon2Column() As System.Data.DataColumn
            Get
                Return dcCodComAmmiCon2
            End Get
        End Property

        Public ReadOnly Property ComAmmiCon2Column() As System.Data.DataColumn
            Get
                Return dcComAmmiCon2
            End Get
        End Property

        Public ReadOnly Property DatNasAmmiCon3Column() As System.Data.DataColumn
            Get
                Return dcDatNasAmmiCon3
            End Get
        End Property

        Public ReadOnly Property CodComAmmiCon3Column() As System.Data.DataColumn
            Get
                Return dcCodComAmmiCon3
            End Get
        End Property

        Public ReadOnly Property ComAmmiCon3Column() As System.Data.DataColumn
            Get
                Return dcComAmmiCon3
            End Get
        End Property

        Public ReadOnly Property DatNasAmmiCon4Column() As System.Data.DataColumn
            Get
                Return dcDatNasAmmiCon4
            End Get
        End Property

        Public ReadOnly Property CodComAmmiCon4Column() As System.Data.DataColumn
            Get
                Return dcCodComAmmiCon4
            End Get
        End Property

        Public ReadOnly Property ComAmmiCon4Column() As System.Data.DataColumn
            Get
                Return dcComAmmiCon4
            End Get
        End Property

        Public ReadOnly Property DatNasAmmiCon5Column() As System.Data.DataColumn
            Get
                Return dcDatNasAmmiCon5
            End Get
        End Property

        Public ReadOnly Property CodComAmmiCon5Column() As System.Data.DataColumn
            Get
                Return dcCodComAmmiCon5
            End Get
        End Property

        Public ReadOnly Property ComAmmiCon5Column() As System.Data.DataColumn
            Get
                Return dcComAmmiCon5
            End Get
        End Property

        Public ReadOnly Property DatNasPresDirColumn() As System.Data.DataColumn
            Get
                Return dcDatNasPresDir
            End Get
        End Property

        Public ReadOnly Property CodComPresDirColumn() As System.Data.DataColumn
            Get
                Return dcCodComPresDir
            End Get
        End Property

        Public ReadOnly Property ComPresDirColumn() As System.Data.DataColumn
            Get
                Return dcComPresDir
            End Get
        End Property

        Public ReadOnly Property DatNasPresDualColumn() As System.Data.DataColumn
            Get
                Return dcDatNasPresDual
            End Get
        End Property

        Public ReadOnly Property CodComPresDualColumn() As System.Data.DataColumn
            Get
                Return dcCodComPresDual
            End Get
        End Property

        Public ReadOnly Property ComPresDualColumn() As System.Data.DataColumn
            Get
                Return dcComPresDual
            End Get
        End Property

        ''' <summary>
        ''' The Prof block repeats the registered-office layout for the filing professional: CodCom,
        ''' Com, Pro, Ind and Cap with the Fis suffix, then PreTel, NumTel and EMail. ProfTelefono
        ''' is declared later as a column of bridator own.
        ''' </summary>
        Public ReadOnly Property ProfCodComFisColumn() As System.Data.DataColumn
            Get
                Return dcProfCodComFis
            End Get
        End Property

        Public ReadOnly Property ProfComFisColumn() As System.Data.DataColumn
            Get
                Return dcProfComFis
            End Get
        End Property

        Public ReadOnly Property ProfProFisColumn() As System.Data.DataColumn
            Get
                Return dcProfProFis
            End Get
        End Property

        Public ReadOnly Property ProfIndFisColumn() As System.Data.DataColumn
            Get
                Return dcProfIndFis
            End Get
        End Property

        Public ReadOnly Property ProfCapFisColumn() As System.Data.DataColumn
            Get
                Return dcProfCapFis
            End Get
        End Property

        Public ReadOnly Property ProfPreTelColumn() As System.Data.DataColumn
            Get
                Return dcProfPreTel
            End Get
        End Property

        Public ReadOnly Property ProfNumTelColumn() As System.Data.DataColumn
            Get
                Return dcProfNumTel
            End Get
        End Property

        Public ReadOnly Property ProfEMailColumn() As System.Data.DataColumn
            Get
                Return dcProfEMail
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc, Sys_Identity and Sys_NumDic are exposed like ordinary columns. Nothing in
        ''' this region makes them read-only, auto-increment or part of a key.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Telefono is separate from PreTel and NumTel, just as ProfTelefono is separate from
        ''' ProfPreTel and ProfNumTel. No code here combines or splits these values, so both forms
        ''' have to be kept in step by whoever writes them.
        ''' </summary>
        Public ReadOnly Property TelefonoColumn() As System.Data.DataColumn
            Get
                Return dcTelefono
            End Get
        End Property

        Public ReadOnly Property ProfTelefonoColumn() As System.Data.DataColumn
            Get
                Return dcProfTelefono
            End Get
        End Property

        ''' <summary>
        ''' CodFisAmm goes with the CognAmm, NomeAmm and CodAnaAmm group but is declared last. No
        ''' other person group has a matching CodFis column in this region.
        ''' </summary>
        Public ReadOnly Property CodFisAmmColumn() As System.Data.DataColumn
            Get
                Return dcCodFisAmm
            End Get
        End Property

#End Region

    End Class

End Class
