Partial Public Class dsAnagrafica750
  Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_088DataTable
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
    Implements System.Collections.IEnumerable

#Region " Properties "
    ''' <summary>
    ''' Each property returns the column object itself, not a value. Use it to index a row or to
    ''' build expressions. A column belongs to one table instance, and indexing a row of another
    ''' table with it throws ArgumentException.
    ''' </summary>
    Public ReadOnly Property NumXColumn() As DataColumn
      Get
        Return Me.dcNumX
      End Get
    End Property

    Public ReadOnly Property NumRighiXSezIIColumn() As DataColumn
      Get
        Return Me.dcNumRighiXSezII
      End Get
    End Property

    Public ReadOnly Property NumRighiXSezIVColumn() As DataColumn
      Get
        Return Me.dcNumRighiXSezIV
      End Get
    End Property

    Public ReadOnly Property InfedeleColumn() As DataColumn
      Get
        Return Me.dcInfedele
      End Get
    End Property

    Public ReadOnly Property Infedele_IrapColumn() As DataColumn
      Get
        Return Me.dcInfedele_Irap
      End Get
    End Property

    Public ReadOnly Property CollegamentoStudiColumn() As DataColumn
      Get
        Return Me.dcCollegamentoStudi
      End Get
    End Property

    Public ReadOnly Property NumRighiRAContColumn() As DataColumn
      Get
        Return Me.dcNumRighiRACont
      End Get
    End Property

    Public ReadOnly Property NumRighiRBContColumn() As DataColumn
      Get
        Return Me.dcNumRighiRBCont
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiReddColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRedd
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiIrapColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiIrap
      End Get
    End Property

    Public ReadOnly Property RichDirCamColumn() As DataColumn
      Get
        Return Me.dcRichDirCam
      End Get
    End Property

    Public ReadOnly Property CompDirCamColumn() As DataColumn
      Get
        Return Me.dcCompDirCam
      End Get
    End Property

    Public ReadOnly Property Old_DirCamColumn() As DataColumn
      Get
        Return Me.dcOld_DirCam
      End Get
    End Property

    ''' <summary>
    ''' Each checklist item has a separate Yes column and No column. Keep the two paired when adding
    ''' or removing an item.
    ''' </summary>
    Public ReadOnly Property ChkLst_LibriContYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibriContYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibriContNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibriContNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibroGiorYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibroGiorYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibroGiorNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibroGiorNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RegBeniYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RegBeniYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RegBeniNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RegBeniNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibroInveYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibroInveYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibroInveNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibroInveNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ScritContYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ScritContYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ScritContNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ScritContNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RegScrittYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RegScrittYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RegScrittNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RegScrittNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_DepBilYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_DepBilYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_DepBilNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_DepBilNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_UtileRFYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_UtileRFYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_UtileRFNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_UtileRFNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RettFiscFYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RettFiscFYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RettFiscFNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RettFiscFNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RettFiscGYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RettFiscGYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RettFiscGNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RettFiscGNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_CredEmergYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_CredEmergYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_CredEmergNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_CredEmergNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_CompAnnoYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_CompAnnoYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_CompAnnoNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_CompAnnoNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ConF24SalYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ConF24SalYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ConF24SalNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ConF24SalNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ConF24AccYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ConF24AccYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ConF24AccNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ConF24AccNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RitenSubYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RitenSubYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RitenSubNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RitenSubNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_CreImpIndYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_CreImpIndYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_CreImpIndNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_CreImpIndNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_PerdPregYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_PerdPregYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_PerdPregNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_PerdPregNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_UtiPerPreYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_UtiPerPreYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_UtiPerPreNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_UtiPerPreNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ContrPosYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ContrPosYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ContrPosNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ContrPosNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_VistoConYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_VistoConYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_VistoConNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_VistoConNo
      End Get
    End Property

    Public ReadOnly Property DatChkLst_ReddColumn() As DataColumn
      Get
        Return Me.dcDatChkLst_Redd
      End Get
    End Property

    ''' <summary>
    ''' The ChkLstI columns repeat the ChkLst Yes/No pairing as a second, separate checklist, with
    ''' bridator own date column below.
    ''' </summary>
    Public ReadOnly Property ChkLstI_LibriContYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibriContYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibriContNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibriContNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibroGiorYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibroGiorYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibroGiorNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibroGiorNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RegBeniYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RegBeniYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RegBeniNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RegBeniNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibroInveYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibroInveYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibroInveNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibroInveNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ScritContYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ScritContYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ScritContNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ScritContNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RegScrittYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RegScrittYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RegScrittNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RegScrittNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_DepBilYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_DepBilYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_DepBilNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_DepBilNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_BilIrapYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_BilIrapYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_BilIrapNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_BilIrapNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_DedIrapYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_DedIrapYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_DedIrapNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_DedIrapNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RettFiscIYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RettFiscIYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RettFiscINoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RettFiscINo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_CredEmergYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_CredEmergYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_CredEmergNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_CredEmergNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_CompAnnoYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_CompAnnoYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_CompAnnoNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_CompAnnoNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ConF24SalYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ConF24SalYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ConF24SalNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ConF24SalNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ConF24AccYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ConF24AccYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ConF24AccNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ConF24AccNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ContrPosYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ContrPosYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ContrPosNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ContrPosNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_VistoConYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_VistoConYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_VistoConNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_VistoConNo
      End Get
    End Property

    Public ReadOnly Property DatChkLst_IrapColumn() As DataColumn
      Get
        Return Me.dcDatChkLst_Irap
      End Get
    End Property

    Public ReadOnly Property NoStudiCompGColumn() As DataColumn
      Get
        Return Me.dcNoStudiCompG
      End Get
    End Property

    Public ReadOnly Property NoStudiCompFColumn() As DataColumn
      Get
        Return Me.dcNoStudiCompF
      End Get
    End Property

    Public ReadOnly Property Old_CompDIColumn() As DataColumn
      Get
        Return Me.dcOld_CompDI
      End Get
    End Property

    Public ReadOnly Property Old_CompVOColumn() As DataColumn
      Get
        Return Me.dcOld_CompVO
      End Get
    End Property

    Public ReadOnly Property ProspVerificaColumn() As DataColumn
      Get
        Return Me.dcProspVerifica
      End Get
    End Property

    Public ReadOnly Property LasRiepColumn() As DataColumn
      Get
        Return Me.dcLasRiep
      End Get
    End Property

    Public ReadOnly Property FromPCH4Column() As DataColumn
      Get
        Return Me.dcFromPCH4
      End Get
    End Property

    Public ReadOnly Property PresTardivaColumn() As DataColumn
      Get
        Return Me.dcPresTardiva
      End Get
    End Property

    Public ReadOnly Property PresTardiva_IrapColumn() As DataColumn
      Get
        Return Me.dcPresTardiva_Irap
      End Get
    End Property

    Public ReadOnly Property DatVarRXdaF24Column() As DataColumn
      Get
        Return Me.dcDatVarRXdaF24
      End Get
    End Property

    Public ReadOnly Property OraVarRXdaF24Column() As DataColumn
      Get
        Return Me.dcOraVarRXdaF24
      End Get
    End Property

    Public ReadOnly Property NumS_RighiS45Column() As DataColumn
      Get
        Return Me.dcNumS_RighiS45
      End Get
    End Property

    Public ReadOnly Property FlagEsoneroVistoConfColumn() As DataColumn
      Get
        Return Me.dcFlagEsoneroVistoConf
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiIMPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiIMP
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiANAColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiANA
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiACColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiAC
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiSOCNOOPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiSOCNOOP
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRNColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRN
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiREColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRE
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRFColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRF
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRGColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRG
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRJColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRJ
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRUColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRU
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRQColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRQ
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRAColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRA
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRBColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRB
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRDColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRD
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRTColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRT
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiFCColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiFC
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiDIColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiDI
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiECColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiEC
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRXColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRX
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiACCColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiACC
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiDIRCAMColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiDIRCAM
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRHColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRH
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiIPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiIP
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRP
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRVColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRV
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRV2Column() As DataColumn
      Get
        Return Me.dcStatoMessaggiRV2
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiTRColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiTR
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRLColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRL
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRMColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRM
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRWColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRW
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiROIIColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiROII
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRSColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRS
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiOPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiOP
      End Get
    End Property

    Public ReadOnly Property FlagEsoneroVC_IRAPColumn() As DataColumn
      Get
        Return Me.dcFlagEsoneroVC_IRAP
      End Get
    End Property

    Public ReadOnly Property EsoneroVC_IRAPColumn() As DataColumn
      Get
        Return Me.dcEsoneroVC_IRAP
      End Get
    End Property

    Public ReadOnly Property DatVarImpCaFiColumn() As DataColumn
      Get
        Return Me.dcDatVarImpCaFi
      End Get
    End Property

    Public ReadOnly Property OraVarImpCaFiColumn() As DataColumn
      Get
        Return Me.dcOraVarImpCaFi
      End Get
    End Property

    ''' <summary>
    ''' This item has a third column, UnNec, besides Yes and No.
    ''' </summary>
    Public ReadOnly Property ChkLst_ImpCaFiYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpCaFiYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ImpCaFiNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpCaFiNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ImpCaFiUnNecColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpCaFiUnNec
      End Get
    End Property

    Public ReadOnly Property ImpCasFiscEseguitoColumn() As DataColumn
      Get
        Return Me.dcImpCasFiscEseguito
      End Get
    End Property

    Public ReadOnly Property CompIntCorrColumn() As DataColumn
      Get
        Return Me.dcCompIntCorr
      End Get
    End Property

    Public ReadOnly Property RichIntCorrColumn() As DataColumn
      Get
        Return Me.dcRichIntCorr
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiINTCORRColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiINTCORR
      End Get
    End Property

    Public ReadOnly Property DatVarAccRidPrevColumn() As DataColumn
      Get
        Return Me.dcDatVarAccRidPrev
      End Get
    End Property

    Public ReadOnly Property OraVarAccRidPrevColumn() As DataColumn
      Get
        Return Me.dcOraVarAccRidPrev
      End Get
    End Property

    Public ReadOnly Property NumS_RighiS490Column() As DataColumn
      Get
        Return Me.dcNumS_RighiS490
      End Get
    End Property

    Public ReadOnly Property NumS_PatentBoxColumn() As DataColumn
      Get
        Return Me.dcNumS_PatentBox
      End Get
    End Property

    Public ReadOnly Property PresVistoSuperBonusColumn() As DataColumn
      Get
        Return Me.dcPresVistoSuperBonus
      End Get
    End Property

    Public ReadOnly Property DataAccColumn() As DataColumn
      Get
        Return Me.dcDataAcc
      End Get
    End Property

    Public ReadOnly Property DataAcc_IRAPColumn() As DataColumn
      Get
        Return Me.dcDataAcc_IRAP
      End Get
    End Property

    Public ReadOnly Property DatVarImpPDSColumn() As DataColumn
      Get
        Return Me.dcDatVarImpPDS
      End Get
    End Property

    Public ReadOnly Property OraVarImpPDSColumn() As DataColumn
      Get
        Return Me.dcOraVarImpPDS
      End Get
    End Property

    ''' <summary>
    ''' Like ImpCaFi, this item has three columns: Yes, No and UnNec.
    ''' </summary>
    Public ReadOnly Property ChkLst_ImpPDSYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpPDSYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ImpPDSNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpPDSNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ImpPDSUnNecColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpPDSUnNec
      End Get
    End Property

    Public ReadOnly Property ImpPDSEseguitoColumn() As DataColumn
      Get
        Return Me.dcImpPDSEseguito
      End Get
    End Property

    Public ReadOnly Property NumS_RighiS45c15Column() As DataColumn
      Get
        Return Me.dcNumS_RighiS45c15
      End Get
    End Property

    Public ReadOnly Property StatoArchModReddColumn() As DataColumn
      Get
        Return Me.dcStatoArchModRedd
      End Get
    End Property

    Public ReadOnly Property StatoArchImpReddColumn() As DataColumn
      Get
        Return Me.dcStatoArchImpRedd
      End Get
    End Property

    Public ReadOnly Property StatoArchProspColumn() As DataColumn
      Get
        Return Me.dcStatoArchProsp
      End Get
    End Property

    Public ReadOnly Property DatVarArchColumn() As DataColumn
      Get
        Return Me.dcDatVarArch
      End Get
    End Property

    Public ReadOnly Property OraVarArchColumn() As DataColumn
      Get
        Return Me.dcOraVarArch
      End Get
    End Property

    Public ReadOnly Property SiglaOpArchColumn() As DataColumn
      Get
        Return Me.dcSiglaOpArch
      End Get
    End Property

    Public ReadOnly Property PubblicaColumn() As DataColumn
      Get
        Return Me.dcPubblica
      End Get
    End Property

    Public ReadOnly Property NotificaColumn() As DataColumn
      Get
        Return Me.dcNotifica
      End Get
    End Property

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
        ' Rows.Count includes rows marked Deleted that have not been accepted yet, so it can be
        ' larger than the number of live rows. Reading the fields of such a row throws
        ' DeletedRowInaccessibleException.
        Return Me.Rows.Count
      End Get
    End Property

    Public Default ReadOnly Property Item(ByVal index As Integer) As _750_088Row
      Get
        ' The index is the position in Rows, from 0 to Count - 1, and values outside that range
        ' throw. The cast cannot fail because every row of this table is built by
        ' NewRowFromBuilder. A row returned here may still be one marked Deleted.
        Return CType(Me.Rows(index), _750_088Row)
      End Get
    End Property
#End Region

    Public Overrides Function Clone() As DataTable
      ' The cast holds because DataTable.Clone builds the copy from the runtime type of this
      ' table.
      Dim cln As _750_088DataTable = CType(MyBase.Clone, _750_088DataTable)
      ' MyBase.Clone copies the schema into a new instance of this type but none of the rows.
      ' InitVars runs on that copy so bridator column properties refer to the copy's own columns and
      ' not to this table's. The copy is only returned after this call.
      Call cln.InitVars()
      Return cln
    End Function

    Public Function New_750_088Row() As _750_088Row
      ' NewRow returns a detached row filled with the column defaults. The row is not in Rows, is
      ' not counted and cannot be found until it is passed to Add_750_088Row.
      Return CType(Me.NewRow, _750_088Row)
    End Function

    Public Sub Remove_750_088Row(ByVal row As _750_088Row)
      ' Rows.Remove takes the row out at once, which is the same as Delete followed by
      ' AcceptChanges. No pending delete is left for a later update to send to the store. Use
      ' Delete on the row when the removal has to reach the store. This throws if the row is not
      ' in this table.
      Me.Rows.Remove(row)
    End Sub

    Public Sub Add_750_088Row(ByVal row As _750_088Row)
      ' Rows.Add throws if the row already belongs to a table. It also throws if the row's primary
      ' key values are missing or duplicate those of a row already present (ConstraintException).
      ' The row must come from New_750_088Row on this table.
      Me.Rows.Add(row)
    End Sub

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      ' Rows are handed out as Object in their order in Rows, including any rows marked Deleted.
      ' Callers cast each one to _750_088Row.
      Return Me.Rows.GetEnumerator
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
      ' DataTable creates every row through this override, whether by NewRow, loading or
      ' importing. That is what lets the casts in Item, FindByKey and New_750_088Row succeed.
      Return New _750_088Row(builder)
    End Function

    Protected Overrides Function GetRowType() As System.Type
      ' DataTable uses this type when it builds row arrays, so Select and GetErrors return arrays
      ' of _750_088Row.
      Return GetType(_750_088Row)
    End Function

    Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_088Row
      ' Rows.Find matches the three values, in this order, against the table's primary key
      ' columns. It throws MissingPrimaryKeyException when the table has no primary key, and
      ' ArgumentException when the key has a different number of columns. When no row matches it
      ' returns Nothing, and the cast passes Nothing through, so callers must check for it. Text
      ' is compared according to the table's CaseSensitive setting.
      Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_088Row)
    End Function

  End Class 'EndClass _750_088DataTable

  '************************************************************
  '*        EndClass _750_088DataTable
  '************************************************************

  <System.Diagnostics.DebuggerStepThrough()> _
  Partial Public Class _750_088Row
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

    Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
      MyBase.New(rb)
      ' The builder has already tied the row to bridator table before this line runs, even while the
      ' row is detached. The cast keeps a typed reference that the properties below use to reach
      ' their columns. The constructor is Friend, so rows are made only through the table.
      dt750_088 = CType(Table, _750_088DataTable)
    End Sub

#Region " Properties "
    Public Property FLAG() As String
      Get
        Return GetFieldString(Me(dt750_088.FLAGColumn), dt750_088.FLAGColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.FLAGColumn), Value, dt750_088.FLAGColumn.ColumnName)
      End Set
    End Property

    Public Property DatVar() As String
      Get
        Return GetFieldString(Me(dt750_088.DatVarColumn), dt750_088.DatVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.DatVarColumn), Value, dt750_088.DatVarColumn.ColumnName)
      End Set
    End Property

    Public Property OraVar() As String
      Get
        Return GetFieldString(Me(dt750_088.OraVarColumn), dt750_088.OraVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.OraVarColumn), Value, dt750_088.OraVarColumn.ColumnName)
      End Set
    End Property

    Public Property FlagEdit() As String
      Get
        Return GetFieldString(Me(dt750_088.FlagEditColumn), dt750_088.FlagEditColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.FlagEditColumn), Value, dt750_088.FlagEditColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' If this column is one of the primary key columns searched by FindByKey, changing it on a row
    ''' already in the table changes the key the row is found by. A value that makes bridator key equal
    ''' to another row's throws.
    ''' </summary>
    Public Property ChiavePadre() As String
      Get
        Return GetFieldString(Me(dt750_088.ChiavePadreColumn), dt750_088.ChiavePadreColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.ChiavePadreColumn), Value, dt750_088.ChiavePadreColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The same rule applies here as for ChiavePadre: if this is a key column, a change that
    ''' duplicates another row's key throws while the row is in the table.
    ''' </summary>
    Public Property ChiaveCustom() As String
      Get
        Return GetFieldString(Me(dt750_088.ChiaveCustomColumn), dt750_088.ChiaveCustomColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.ChiaveCustomColumn), Value, dt750_088.ChiaveCustomColumn.ColumnName)
      End Set
    End Property

    Public Property PronSta() As String
      Get
        Return GetFieldString(Me(dt750_088.PronStaColumn), dt750_088.PronStaColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.PronStaColumn), Value, dt750_088.PronStaColumn.ColumnName)
      End Set
    End Property

#End Region
  End Class 'EndClass _750_088Row
End Class
