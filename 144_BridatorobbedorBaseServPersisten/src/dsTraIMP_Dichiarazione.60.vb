Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Every accessor in this class returns the DataColumn held in bridator backing field, not a
        ''' value. The getter returns whatever that field holds when it is called, so it returns
        ''' Nothing if read before the field is assigned. Indexing a DataRow with the returned
        ''' column, as in row(column), skips the lookup by name that row("name") performs. The
        ''' properties are ReadOnly, but the DataColumn they return is the table's live schema
        ''' object. Changing bridator properties, such as AllowDBNull or DefaultValue, changes the column
        ''' for every user of the table. Changing DataType once the column holds data makes ADO.NET
        ''' throw.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        ''' <summary>
        ''' Two stamp groups sit next to each other on the row: DatVar with OraVar, and Var_Data
        ''' with Var_Ora and Var_SiglaOp. The Ctrl group (DatCtrl, OraCtrl, SiglaOpCtrl) comes after
        ''' them. These are all distinct columns, and none of these getters copies a value from one
        ''' group into another.
        ''' </summary>
        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property Var_DataColumn() As DataColumn
            Get
                Return dcVar_Data
            End Get
        End Property

        Public ReadOnly Property Var_OraColumn() As DataColumn
            Get
                Return dcVar_Ora
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOpColumn() As DataColumn
            Get
                Return dcVar_SiglaOp
            End Get
        End Property

        Public ReadOnly Property DatCtrlColumn() As DataColumn
            Get
                Return dcDatCtrl
            End Get
        End Property

        Public ReadOnly Property OraCtrlColumn() As DataColumn
            Get
                Return dcOraCtrl
            End Get
        End Property

        Public ReadOnly Property SiglaOpCtrlColumn() As DataColumn
            Get
                Return dcSiglaOpCtrl
            End Get
        End Property

        Public ReadOnly Property PronStaColumn() As DataColumn
            Get
                Return dcPronSta
            End Get
        End Property

        Public ReadOnly Property DaCalcolareColumn() As DataColumn
            Get
                Return dcDaCalcolare
            End Get
        End Property

        ''' <summary>
        ''' The R_ block and the C_ block that follows it use the same 24 suffixes in the same
        ''' order, from PlusPatr to AltroRS. Pairing R_ with C_ by position holds only within these
        ''' two blocks. The Terreni and Fabbricati pairs sit further down, next to the C_Old
        ''' columns, and a positional walk over this block misses them.
        ''' </summary>
        Public ReadOnly Property R_PlusPatrColumn() As DataColumn
            Get
                Return dcR_PlusPatr
            End Get
        End Property

        Public ReadOnly Property R_LeaseBackColumn() As DataColumn
            Get
                Return dcR_LeaseBack
            End Get
        End Property

        Public ReadOnly Property R_SoprAttColumn() As DataColumn
            Get
                Return dcR_SoprAtt
            End Get
        End Property

        Public ReadOnly Property R_SpeEsColumn() As DataColumn
            Get
                Return dcR_SpeEs
            End Get
        End Property

        Public ReadOnly Property R_SpeStuColumn() As DataColumn
            Get
                Return dcR_SpeStu
            End Get
        End Property

        Public ReadOnly Property R_ManutColumn() As DataColumn
            Get
                Return dcR_Manut
            End Get
        End Property

        Public ReadOnly Property R_ContrLibColumn() As DataColumn
            Get
                Return dcR_ContrLib
            End Get
        End Property

        Public ReadOnly Property R_CompAmmColumn() As DataColumn
            Get
                Return dcR_CompAmm
            End Get
        End Property

        Public ReadOnly Property R_CompAmmCorrColumn() As DataColumn
            Get
                Return dcR_CompAmmCorr
            End Get
        End Property

        Public ReadOnly Property R_ImpNoPagColumn() As DataColumn
            Get
                Return dcR_ImpNoPag
            End Get
        End Property

        Public ReadOnly Property R_ImpCompFutColumn() As DataColumn
            Get
                Return dcR_ImpCompFut
            End Get
        End Property

        Public ReadOnly Property R_QuiescenzaColumn() As DataColumn
            Get
                Return dcR_Quiescenza
            End Get
        End Property

        Public ReadOnly Property R_CompNegColumn() As DataColumn
            Get
                Return dcR_CompNeg
            End Get
        End Property

        Public ReadOnly Property R_RicGenColumn() As DataColumn
            Get
                Return dcR_RicGen
            End Get
        End Property

        Public ReadOnly Property R_AmmAntColumn() As DataColumn
            Get
                Return dcR_AmmAnt
            End Get
        End Property

        Public ReadOnly Property R_UtPerColumn() As DataColumn
            Get
                Return dcR_UtPer
            End Get
        End Property

        Public ReadOnly Property R_PerdFisColumn() As DataColumn
            Get
                Return dcR_PerdFis
            End Get
        End Property

        Public ReadOnly Property R_RiepFinColumn() As DataColumn
            Get
                Return dcR_RiepFin
            End Get
        End Property

        Public ReadOnly Property R_SocNoOpColumn() As DataColumn
            Get
                Return dcR_SocNoOp
            End Get
        End Property

        Public ReadOnly Property R_RivCivColumn() As DataColumn
            Get
                Return dcR_RivCiv
            End Get
        End Property

        Public ReadOnly Property R_FGColumn() As DataColumn
            Get
                Return dcR_FG
            End Get
        End Property

        Public ReadOnly Property R_IrapUniColumn() As DataColumn
            Get
                Return dcR_IrapUni
            End Get
        End Property

        Public ReadOnly Property R_ACEColumn() As DataColumn
            Get
                Return dcR_ACE
            End Get
        End Property

        Public ReadOnly Property R_AltroRSColumn() As DataColumn
            Get
                Return dcR_AltroRS
            End Get
        End Property

        Public ReadOnly Property C_PlusPatrColumn() As DataColumn
            Get
                Return dcC_PlusPatr
            End Get
        End Property

        Public ReadOnly Property C_LeaseBackColumn() As DataColumn
            Get
                Return dcC_LeaseBack
            End Get
        End Property

        Public ReadOnly Property C_SoprAttColumn() As DataColumn
            Get
                Return dcC_SoprAtt
            End Get
        End Property

        Public ReadOnly Property C_SpeEsColumn() As DataColumn
            Get
                Return dcC_SpeEs
            End Get
        End Property

        Public ReadOnly Property C_SpeStuColumn() As DataColumn
            Get
                Return dcC_SpeStu
            End Get
        End Property

        Public ReadOnly Property C_ManutColumn() As DataColumn
            Get
                Return dcC_Manut
            End Get
        End Property

        Public ReadOnly Property C_ContrLibColumn() As DataColumn
            Get
                Return dcC_ContrLib
            End Get
        End Property

        Public ReadOnly Property C_CompAmmColumn() As DataColumn
            Get
                Return dcC_CompAmm
            End Get
        End Property

        Public ReadOnly Property C_CompAmmCorrColumn() As DataColumn
            Get
                Return dcC_CompAmmCorr
            End Get
        End Property

        Public ReadOnly Property C_ImpNoPagColumn() As DataColumn
            Get
                Return dcC_ImpNoPag
            End Get
        End Property

        Public ReadOnly Property C_ImpCompFutColumn() As DataColumn
            Get
                Return dcC_ImpCompFut
            End Get
        End Property

        Public ReadOnly Property C_QuiescenzaColumn() As DataColumn
            Get
                Return dcC_Quiescenza
            End Get
        End Property

        Public ReadOnly Property C_CompNegColumn() As DataColumn
            Get
                Return dcC_CompNeg
            End Get
        End Property

        Public ReadOnly Property C_RicGenColumn() As DataColumn
            Get
                Return dcC_RicGen
            End Get
        End Property

        Public ReadOnly Property C_AmmAntColumn() As DataColumn
            Get
                Return dcC_AmmAnt
            End Get
        End Property

        Public ReadOnly Property C_UtPerColumn() As DataColumn
            Get
                Return dcC_UtPer
            End Get
        End Property

        Public ReadOnly Property C_PerdFisColumn() As DataColumn
            Get
                Return dcC_PerdFis
            End Get
        End Property

        Public ReadOnly Property C_RiepFinColumn() As DataColumn
            Get
                Return dcC_RiepFin
            End Get
        End Property

        Public ReadOnly Property C_SocNoOpColumn() As DataColumn
            Get
                Return dcC_SocNoOp
            End Get
        End Property

        Public ReadOnly Property C_RivCivColumn() As DataColumn
            Get
                Return dcC_RivCiv
            End Get
        End Property

        Public ReadOnly Property C_FGColumn() As DataColumn
            Get
                Return dcC_FG
            End Get
        End Property

        Public ReadOnly Property C_IrapUniColumn() As DataColumn
            Get
                Return dcC_IrapUni
            End Get
        End Property

        Public ReadOnly Property C_ACEColumn() As DataColumn
            Get
                Return dcC_ACE
            End Get
        End Property

        Public ReadOnly Property C_AltroRSColumn() As DataColumn
            Get
                Return dcC_AltroRS
            End Get
        End Property

        Public ReadOnly Property TipoStampaColumn() As DataColumn
            Get
                Return dcTipoStampa
            End Get
        End Property

        Public ReadOnly Property DisplayStColumn() As DataColumn
            Get
                Return dcDisplaySt
            End Get
        End Property

        Public ReadOnly Property MessaggiColumn() As DataColumn
            Get
                Return dcMessaggi
            End Get
        End Property

        Public ReadOnly Property EseguiMesColumn() As DataColumn
            Get
                Return dcEseguiMes
            End Get
        End Property

        Public ReadOnly Property CodTabRacc_IresColumn() As DataColumn
            Get
                Return dcCodTabRacc_Ires
            End Get
        End Property

        Public ReadOnly Property CodTabRacc_IrapColumn() As DataColumn
            Get
                Return dcCodTabRacc_Irap
            End Get
        End Property

        Public ReadOnly Property BlackOutColumn() As DataColumn
            Get
                Return dcBlackOut
            End Get
        End Property

        ''' <summary>
        ''' Every named checklist item from here on is three separate columns: Yes, No and UnNec.
        ''' Nothing in these accessors makes the three mutually exclusive. Any rule that only one of
        ''' them may be set has to be kept by the code that fills the row.
        ''' </summary>
        Public ReadOnly Property ChkLst_ExpSc1NYesColumn() As DataColumn
            Get
                Return dcChkLst_ExpSc1NYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ExpSc1NNoColumn() As DataColumn
            Get
                Return dcChkLst_ExpSc1NNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ExpSc1NUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ExpSc1NUnNec
            End Get
        End Property

        Public ReadOnly Property Var_DataExpSc1NColumn() As DataColumn
            Get
                Return dcVar_DataExpSc1N
            End Get
        End Property

        Public ReadOnly Property Var_OraExpSc1NColumn() As DataColumn
            Get
                Return dcVar_OraExpSc1N
            End Get
        End Property

        Public ReadOnly Property ChkLst_OpzFroYesColumn() As DataColumn
            Get
                Return dcChkLst_OpzFroYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_OpzFroNoColumn() As DataColumn
            Get
                Return dcChkLst_OpzFroNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_OpzFroUnNecColumn() As DataColumn
            Get
                Return dcChkLst_OpzFroUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_SocNoOpYesColumn() As DataColumn
            Get
                Return dcChkLst_SocNoOpYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_SocNoOpNoColumn() As DataColumn
            Get
                Return dcChkLst_SocNoOpNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_SocNoOpUnNecColumn() As DataColumn
            Get
                Return dcChkLst_SocNoOpUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_IntPassYesColumn() As DataColumn
            Get
                Return dcChkLst_IntPassYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_IntPassNoColumn() As DataColumn
            Get
                Return dcChkLst_IntPassNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_IntPassUnNecColumn() As DataColumn
            Get
                Return dcChkLst_IntPassUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpCorrYesColumn() As DataColumn
            Get
                Return dcChkLst_ImpCorrYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpCorrNoColumn() As DataColumn
            Get
                Return dcChkLst_ImpCorrNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpCorrUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ImpCorrUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_PerditeYesColumn() As DataColumn
            Get
                Return dcChkLst_PerditeYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_PerditeNoColumn() As DataColumn
            Get
                Return dcChkLst_PerditeNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_PerditeUnNecColumn() As DataColumn
            Get
                Return dcChkLst_PerditeUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_SimIrapYesColumn() As DataColumn
            Get
                Return dcChkLst_SimIrapYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_SimIrapNoColumn() As DataColumn
            Get
                Return dcChkLst_SimIrapNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_SimIrapUnNecColumn() As DataColumn
            Get
                Return dcChkLst_SimIrapUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_DebCreVYesColumn() As DataColumn
            Get
                Return dcChkLst_DebCreVYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_DebCreVNoColumn() As DataColumn
            Get
                Return dcChkLst_DebCreVNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_DebCreVUnNecColumn() As DataColumn
            Get
                Return dcChkLst_DebCreVUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_VerQuaVYesColumn() As DataColumn
            Get
                Return dcChkLst_VerQuaVYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_VerQuaVNoColumn() As DataColumn
            Get
                Return dcChkLst_VerQuaVNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_VerQuaVUnNecColumn() As DataColumn
            Get
                Return dcChkLst_VerQuaVUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_ConvYesColumn() As DataColumn
            Get
                Return dcChkLst_ConvYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ConvNoColumn() As DataColumn
            Get
                Return dcChkLst_ConvNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ConvUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ConvUnNec
            End Get
        End Property

        ''' <summary>
        ''' The Conv stamp uses the DatVar/OraVar naming, as does the Omn stamp below. The ExpSc1N,
        ''' F24, Contab, Paghe, Unico and Irap stamps use the Var_Data/Var_Ora naming instead. A
        ''' search for columns by a single prefix finds only one of the two sets.
        ''' </summary>
        Public ReadOnly Property DatVarConvColumn() As DataColumn
            Get
                Return dcDatVarConv
            End Get
        End Property

        Public ReadOnly Property OraVarConvColumn() As DataColumn
            Get
                Return dcOraVarConv
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnagYesColumn() As DataColumn
            Get
                Return dcChkLst_AnagYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnagNoColumn() As DataColumn
            Get
                Return dcChkLst_AnagNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnagUnNecColumn() As DataColumn
            Get
                Return dcChkLst_AnagUnNec
            End Get
        End Property

        Public ReadOnly Property DatVarOmnColumn() As DataColumn
            Get
                Return dcDatVarOmn
            End Get
        End Property

        Public ReadOnly Property OraVarOmnColumn() As DataColumn
            Get
                Return dcOraVarOmn
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraVerYesColumn() As DataColumn
            Get
                Return dcChkLst_TraVerYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraVerNoColumn() As DataColumn
            Get
                Return dcChkLst_TraVerNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraVerUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraVerUnNec
            End Get
        End Property

        Public ReadOnly Property Var_DataF24Column() As DataColumn
            Get
                Return dcVar_DataF24
            End Get
        End Property

        Public ReadOnly Property Var_OraF24Column() As DataColumn
            Get
                Return dcVar_OraF24
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraContYesColumn() As DataColumn
            Get
                Return dcChkLst_TraContYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraContNoColumn() As DataColumn
            Get
                Return dcChkLst_TraContNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraContUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraContUnNec
            End Get
        End Property

        Public ReadOnly Property Var_DataContabColumn() As DataColumn
            Get
                Return dcVar_DataContab
            End Get
        End Property

        Public ReadOnly Property Var_OraContabColumn() As DataColumn
            Get
                Return dcVar_OraContab
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraPagheYesColumn() As DataColumn
            Get
                Return dcChkLst_TraPagheYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraPagheNoColumn() As DataColumn
            Get
                Return dcChkLst_TraPagheNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraPagheUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraPagheUnNec
            End Get
        End Property

        Public ReadOnly Property Var_DataPagheColumn() As DataColumn
            Get
                Return dcVar_DataPaghe
            End Get
        End Property

        Public ReadOnly Property Var_OraPagheColumn() As DataColumn
            Get
                Return dcVar_OraPaghe
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraUniYesColumn() As DataColumn
            Get
                Return dcChkLst_TraUniYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraUniNoColumn() As DataColumn
            Get
                Return dcChkLst_TraUniNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraUniUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraUniUnNec
            End Get
        End Property

        Public ReadOnly Property Var_DataUnicoColumn() As DataColumn
            Get
                Return dcVar_DataUnico
            End Get
        End Property

        Public ReadOnly Property Var_OraUnicoColumn() As DataColumn
            Get
                Return dcVar_OraUnico
            End Get
        End Property

        Public ReadOnly Property Var_DataIrapColumn() As DataColumn
            Get
                Return dcVar_DataIrap
            End Get
        End Property

        Public ReadOnly Property Var_OraIrapColumn() As DataColumn
            Get
                Return dcVar_OraIrap
            End Get
        End Property

        ''' <summary>
        ''' Each of the ten numbered Altro items has Cod and Dex columns plus only Yes and No, with
        ''' no UnNec column. Loops written for the named three-way checklist items cannot be reused
        ''' on these unchanged. The item number is always two digits, 01 to 10. Building the name as
        ''' "ChkLst_Altro" &amp; i &amp; "Cod" gives ChkLst_Altro1Cod for i = 1, which matches no
        ''' column, so format the index as "00".
        ''' </summary>
        Public ReadOnly Property ChkLst_Altro01CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro01Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro01DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro01Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro01YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro01Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro01NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro01No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro02Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro02Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro02Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro02No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro03Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro03Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro03Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro03No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro04Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro04Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro04Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro04No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro05Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro05Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro05Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro05No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro06Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro06Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro06Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro06No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro07Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro07Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro07Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro07No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro08Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro08Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro08Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro08No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro09Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro09Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro09Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro09No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro10Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro10Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro10Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro10No
            End Get
        End Property

        ''' <summary>
        ''' TrasfDaF24Avvenuto and NoTrasfDaF24 are independent columns. Nothing here stops both
        ''' from being set on the same row, so the writer decides how they relate.
        ''' </summary>
        Public ReadOnly Property TrasfDaF24AvvenutoColumn() As DataColumn
            Get
                Return dcTrasfDaF24Avvenuto
            End Get
        End Property

        Public ReadOnly Property NoTrasfDaF24Column() As DataColumn
            Get
                Return dcNoTrasfDaF24
            End Get
        End Property

        ''' <summary>
        ''' The twelve TRAS_ accessors are plain column getters like the rest. They read no row
        ''' value and check no combination of flags.
        ''' </summary>
        Public ReadOnly Property TRAS_CONVColumn() As DataColumn
            Get
                Return dcTRAS_CONV
            End Get
        End Property

        Public ReadOnly Property TRAS_740Column() As DataColumn
            Get
                Return dcTRAS_740
            End Get
        End Property

        Public ReadOnly Property TRAS_750Column() As DataColumn
            Get
                Return dcTRAS_750
            End Get
        End Property

        Public ReadOnly Property TRAS_760Column() As DataColumn
            Get
                Return dcTRAS_760
            End Get
        End Property

        Public ReadOnly Property TRAS_F24Column() As DataColumn
            Get
                Return dcTRAS_F24
            End Get
        End Property

        Public ReadOnly Property TRAS_BILColumn() As DataColumn
            Get
                Return dcTRAS_BIL
            End Get
        End Property

        Public ReadOnly Property TRAS_IVAColumn() As DataColumn
            Get
                Return dcTRAS_IVA
            End Get
        End Property

        Public ReadOnly Property TRAS_IMPColumn() As DataColumn
            Get
                Return dcTRAS_IMP
            End Get
        End Property

        Public ReadOnly Property TRAS_STSColumn() As DataColumn
            Get
                Return dcTRAS_STS
            End Get
        End Property

        Public ReadOnly Property TRAS_CTBColumn() As DataColumn
            Get
                Return dcTRAS_CTB
            End Get
        End Property

        Public ReadOnly Property TRAS_ANAColumn() As DataColumn
            Get
                Return dcTRAS_ANA
            End Get
        End Property

        Public ReadOnly Property TRAS_IMMColumn() As DataColumn
            Get
                Return dcTRAS_IMM
            End Get
        End Property

        Public ReadOnly Property PeriodoUtDalColumn() As DataColumn
            Get
                Return dcPeriodoUtDal
            End Get
        End Property

        Public ReadOnly Property PeriodoUtAlColumn() As DataColumn
            Get
                Return dcPeriodoUtAl
            End Get
        End Property

        Public ReadOnly Property SoloUnicoColumn() As DataColumn
            Get
                Return dcSoloUnico
            End Get
        End Property

        ''' <summary>
        ''' The C_Old columns do not line up one for one with the C_ columns. C_Old has
        ''' Impostazioni, Anagrafica and IntPass, which have no C_ column in this table, and it has
        ''' nothing for ACE or QuaTR. The shared suffixes also come in a different order: the 15th
        ''' C_Old accessor is LeaseBack, while the 15th C_ accessor is AmmAnt. Code that pairs an
        ''' old column with a current one must therefore match by suffix, not by position.
        ''' </summary>
        Public ReadOnly Property C_OldImpostazioniColumn() As DataColumn
            Get
                Return dcC_OldImpostazioni
            End Get
        End Property

        Public ReadOnly Property C_OldAnagraficaColumn() As DataColumn
            Get
                Return dcC_OldAnagrafica
            End Get
        End Property

        Public ReadOnly Property C_OldPlusPatrColumn() As DataColumn
            Get
                Return dcC_OldPlusPatr
            End Get
        End Property

        Public ReadOnly Property C_OldSoprAttColumn() As DataColumn
            Get
                Return dcC_OldSoprAtt
            End Get
        End Property

        Public ReadOnly Property C_OldSpeEsColumn() As DataColumn
            Get
                Return dcC_OldSpeEs
            End Get
        End Property

        Public ReadOnly Property C_OldSpeStuColumn() As DataColumn
            Get
                Return dcC_OldSpeStu
            End Get
        End Property

        Public ReadOnly Property C_OldManutColumn() As DataColumn
            Get
                Return dcC_OldManut
            End Get
        End Property

        Public ReadOnly Property C_OldContrLibColumn() As DataColumn
            Get
                Return dcC_OldContrLib
            End Get
        End Property

        Public ReadOnly Property C_OldCompAmmColumn() As DataColumn
            Get
                Return dcC_OldCompAmm
            End Get
        End Property

        Public ReadOnly Property C_OldCompAmmCorrColumn() As DataColumn
            Get
                Return dcC_OldCompAmmCorr
            End Get
        End Property

        Public ReadOnly Property C_OldImpNoPagColumn() As DataColumn
            Get
                Return dcC_OldImpNoPag
            End Get
        End Property

        Public ReadOnly Property C_OldImpCompFutColumn() As DataColumn
            Get
                Return dcC_OldImpCompFut
            End Get
        End Property

        Public ReadOnly Property C_OldQuiescenzaColumn() As DataColumn
            Get
                Return dcC_OldQuiescenza
            End Get
        End Property

        Public ReadOnly Property C_OldCompNegColumn() As DataColumn
            Get
                Return dcC_OldCompNeg
            End Get
        End Property

        Public ReadOnly Property C_OldLeaseBackColumn() As DataColumn
            Get
                Return dcC_OldLeaseBack
            End Get
        End Property

        Public ReadOnly Property C_OldRicGenColumn() As DataColumn
            Get
                Return dcC_OldRicGen
            End Get
        End Property

        Public ReadOnly Property C_OldUtPerColumn() As DataColumn
            Get
                Return dcC_OldUtPer
            End Get
        End Property

        Public ReadOnly Property C_OldAmmAntColumn() As DataColumn
            Get
                Return dcC_OldAmmAnt
            End Get
        End Property

        Public ReadOnly Property C_OldPerdFisColumn() As DataColumn
            Get
                Return dcC_OldPerdFis
            End Get
        End Property

        Public ReadOnly Property C_OldRivCivColumn() As DataColumn
            Get
                Return dcC_OldRivCiv
            End Get
        End Property

        Public ReadOnly Property C_OldSocNoOpColumn() As DataColumn
            Get
                Return dcC_OldSocNoOp
            End Get
        End Property

        Public ReadOnly Property C_OldIntPassColumn() As DataColumn
            Get
                Return dcC_OldIntPass
            End Get
        End Property

        Public ReadOnly Property C_OldFGColumn() As DataColumn
            Get
                Return dcC_OldFG
            End Get
        End Property

        Public ReadOnly Property C_OldAltroRSColumn() As DataColumn
            Get
                Return dcC_OldAltroRS
            End Get
        End Property

        Public ReadOnly Property C_OldIrapUniColumn() As DataColumn
            Get
                Return dcC_OldIrapUni
            End Get
        End Property

        Public ReadOnly Property C_OldRiepFinColumn() As DataColumn
            Get
                Return dcC_OldRiepFin
            End Get
        End Property

        Public ReadOnly Property NumE_IrapColumn() As DataColumn
            Get
                Return dcNumE_Irap
            End Get
        End Property

        Public ReadOnly Property NumQ_IrapColumn() As DataColumn
            Get
                Return dcNumQ_Irap
            End Get
        End Property

        Public ReadOnly Property NumP_IrapColumn() As DataColumn
            Get
                Return dcNumP_Irap
            End Get
        End Property

        Public ReadOnly Property LasF_OrdColumn() As DataColumn
            Get
                Return dcLasF_Ord
            End Get
        End Property

        Public ReadOnly Property LasK_OrdColumn() As DataColumn
            Get
                Return dcLasK_Ord
            End Get
        End Property

        Public ReadOnly Property LasN_OrdColumn() As DataColumn
            Get
                Return dcLasN_Ord
            End Get
        End Property

        Public ReadOnly Property LasQ_OrdColumn() As DataColumn
            Get
                Return dcLasQ_Ord
            End Get
        End Property

        Public ReadOnly Property LasS_OrdColumn() As DataColumn
            Get
                Return dcLasS_Ord
            End Get
        End Property

        Public ReadOnly Property LasEC_OrdColumn() As DataColumn
            Get
                Return dcLasEC_Ord
            End Get
        End Property

        Public ReadOnly Property LasSC_ICColumn() As DataColumn
            Get
                Return dcLasSC_IC
            End Get
        End Property

        Public ReadOnly Property LasSC_IrapIRColumn() As DataColumn
            Get
                Return dcLasSC_IrapIR
            End Get
        End Property

        Public ReadOnly Property LasSC_IrapISColumn() As DataColumn
            Get
                Return dcLasSC_IrapIS
            End Get
        End Property

        Public ReadOnly Property RiepStpColumn() As DataColumn
            Get
                Return dcRiepStp
            End Get
        End Property

        Public ReadOnly Property UnicoStpColumn() As DataColumn
            Get
                Return dcUnicoStp
            End Get
        End Property

        Public ReadOnly Property LasTR_OrdColumn() As DataColumn
            Get
                Return dcLasTR_Ord
            End Get
        End Property

        Public ReadOnly Property R_TerreniColumn() As DataColumn
            Get
                Return dcR_Terreni
            End Get
        End Property

        Public ReadOnly Property R_FabbricatiColumn() As DataColumn
            Get
                Return dcR_Fabbricati
            End Get
        End Property

        Public ReadOnly Property C_TerreniColumn() As DataColumn
            Get
                Return dcC_Terreni
            End Get
        End Property

        Public ReadOnly Property C_FabbricatiColumn() As DataColumn
            Get
                Return dcC_Fabbricati
            End Get
        End Property

        Public ReadOnly Property C_OldTerreniColumn() As DataColumn
            Get
                Return dcC_OldTerreni
            End Get
        End Property

        Public ReadOnly Property C_OldFabbricatiColumn() As DataColumn
            Get
                Return dcC_OldFabbricati
            End Get
        End Property

        Public ReadOnly Property ChkLst_GetImmoYesColumn() As DataColumn
            Get
                Return dcChkLst_GetImmoYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_GetImmoNoColumn() As DataColumn
            Get
                Return dcChkLst_GetImmoNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_GetImmoUnNecColumn() As DataColumn
            Get
                Return dcChkLst_GetImmoUnNec
            End Get
        End Property

        Public ReadOnly Property NumTerColumn() As DataColumn
            Get
                Return dcNumTer
            End Get
        End Property

        Public ReadOnly Property NumFabColumn() As DataColumn
            Get
                Return dcNumFab
            End Get
        End Property

        Public ReadOnly Property LasAColumn() As DataColumn
            Get
                Return dcLasA
            End Get
        End Property

        Public ReadOnly Property LasBColumn() As DataColumn
            Get
                Return dcLasB
            End Get
        End Property

        ''' <summary>
        ''' There are eight R_Qua columns here (TR, RK, RU, CE, RH, RL, RT and RJ), but only C_QuaTR
        ''' follows them, and there is no C_OldQua column at all. A loop that derives a C_ name from
        ''' each R_ name finds a column only for TR; for the other seven, Columns(name) returns
        ''' Nothing.
        ''' </summary>
        Public ReadOnly Property R_QuaTRColumn() As DataColumn
            Get
                Return dcR_QuaTR
            End Get
        End Property

        Public ReadOnly Property R_QuaRKColumn() As DataColumn
            Get
                Return dcR_QuaRK
            End Get
        End Property

        Public ReadOnly Property R_QuaRUColumn() As DataColumn
            Get
                Return dcR_QuaRU
            End Get
        End Property

        Public ReadOnly Property R_QuaCEColumn() As DataColumn
            Get
                Return dcR_QuaCE
            End Get
        End Property

        Public ReadOnly Property R_QuaRHColumn() As DataColumn
            Get
                Return dcR_QuaRH
            End Get
        End Property

        Public ReadOnly Property R_QuaRLColumn() As DataColumn
            Get
                Return dcR_QuaRL
            End Get
        End Property

        Public ReadOnly Property R_QuaRTColumn() As DataColumn
            Get
                Return dcR_QuaRT
            End Get
        End Property

        Public ReadOnly Property R_QuaRJColumn() As DataColumn
            Get
                Return dcR_QuaRJ
            End Get
        End Property

        Public ReadOnly Property C_QuaTRColumn() As DataColumn
            Get
                Return dcC_QuaTR
            End Get
        End Property


    End Class

End Class
