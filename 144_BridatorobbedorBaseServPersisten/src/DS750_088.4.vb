Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_088
    Inherits DataSetBase

   #Region " Nested classe definition "

   Partial Public Class _750_088DataTable
     Inherits DataTableBase
     Implements System.Collections.IEnumerable

     #Region " _750_088DataTable - Indexes "

     ''' <summary>
     ''' Looks up one row by bridator full key, which is ChiavePadre, ChiaveCustom and Sys_NumArc. A
     ''' partial key cannot be used here.
     ''' </summary>
     Public Overloads Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_088Row

     ' The three values must be given in the same order as the table's primary key columns,
     ' because Rows.Find matches them by position. The result is Nothing when no row matches.
     ' Rows.Find throws MissingPrimaryKeyException if the table has no primary key, and it throws
     ' an ArgumentException if the number of values differs from the number of key columns.
     Return DirectCast(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_088Row)

     End Function

     ''' <summary>
     ''' These accessors return the column objects themselves. Code can pass them to row indexers
     ''' and to ADO.NET calls instead of repeating the column names as strings.
     ''' </summary>
     Public ReadOnly Property NumXColumn As DataColumn

      Get

       Return dcNumX

      End Get

     End Property

     Public ReadOnly Property NumRighiXSezIIColumn As DataColumn

      Get

       Return dcNumRighiXSezII

      End Get

     End Property

     Public ReadOnly Property NumRighiXSezIVColumn As DataColumn

      Get

       Return dcNumRighiXSezIV

      End Get

     End Property

     Public ReadOnly Property InfedeleColumn As DataColumn

      Get

       Return dcInfedele

      End Get

     End Property

     Public ReadOnly Property Infedele_IrapColumn As DataColumn

      Get

       Return dcInfedele_Irap

      End Get

     End Property

     Public ReadOnly Property CollegamentoStudiColumn As DataColumn

      Get

       Return dcCollegamentoStudi

      End Get

     End Property

     Public ReadOnly Property NumRighiRAContColumn As DataColumn

      Get

       Return dcNumRighiRACont

      End Get

     End Property

     Public ReadOnly Property NumRighiRBContColumn As DataColumn

      Get

       Return dcNumRighiRBCont

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiReddColumn As DataColumn

      Get

       Return dcStatoMessaggiRedd

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiIrapColumn As DataColumn

      Get

       Return dcStatoMessaggiIrap

      End Get

     End Property

     Public ReadOnly Property RichDirCamColumn As DataColumn

      Get

       Return dcRichDirCam

      End Get

     End Property

     Public ReadOnly Property CompDirCamColumn As DataColumn

      Get

       Return dcCompDirCam

      End Get

     End Property

     Public ReadOnly Property Old_DirCamColumn As DataColumn

      Get

       Return dcOld_DirCam

      End Get

     End Property

     ''' <summary>
     ''' The checklist entries come in Yes/No column pairs. The pairs under ChkLst_ belong with
     ''' DatChkLst_Redd, and the pairs under ChkLstI_ further down belong with DatChkLst_Irap.
     ''' </summary>
     Public ReadOnly Property ChkLst_LibriContYesColumn As DataColumn

      Get

       Return dcChkLst_LibriContYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibriContNoColumn As DataColumn

      Get

       Return dcChkLst_LibriContNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibroGiorYesColumn As DataColumn

      Get

       Return dcChkLst_LibroGiorYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibroGiorNoColumn As DataColumn

      Get

       Return dcChkLst_LibroGiorNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RegBeniYesColumn As DataColumn

      Get

       Return dcChkLst_RegBeniYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RegBeniNoColumn As DataColumn

      Get

       Return dcChkLst_RegBeniNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibroInveYesColumn As DataColumn

      Get

       Return dcChkLst_LibroInveYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibroInveNoColumn As DataColumn

      Get

       Return dcChkLst_LibroInveNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ScritContYesColumn As DataColumn

      Get

       Return dcChkLst_ScritContYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ScritContNoColumn As DataColumn

      Get

       Return dcChkLst_ScritContNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RegScrittYesColumn As DataColumn

      Get

       Return dcChkLst_RegScrittYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RegScrittNoColumn As DataColumn

      Get

       Return dcChkLst_RegScrittNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_DepBilYesColumn As DataColumn

      Get

       Return dcChkLst_DepBilYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_DepBilNoColumn As DataColumn

      Get

       Return dcChkLst_DepBilNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_UtileRFYesColumn As DataColumn

      Get

       Return dcChkLst_UtileRFYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_UtileRFNoColumn As DataColumn

      Get

       Return dcChkLst_UtileRFNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RettFiscFYesColumn As DataColumn

      Get

       Return dcChkLst_RettFiscFYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RettFiscFNoColumn As DataColumn

      Get

       Return dcChkLst_RettFiscFNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RettFiscGYesColumn As DataColumn

      Get

       Return dcChkLst_RettFiscGYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RettFiscGNoColumn As DataColumn

      Get

       Return dcChkLst_RettFiscGNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_CredEmergYesColumn As DataColumn

      Get

       Return dcChkLst_CredEmergYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_CredEmergNoColumn As DataColumn

      Get

       Return dcChkLst_CredEmergNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_CompAnnoYesColumn As DataColumn

      Get

       Return dcChkLst_CompAnnoYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_CompAnnoNoColumn As DataColumn

      Get

       Return dcChkLst_CompAnnoNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ConF24SalYesColumn As DataColumn

      Get

       Return dcChkLst_ConF24SalYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ConF24SalNoColumn As DataColumn

      Get

       Return dcChkLst_ConF24SalNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ConF24AccYesColumn As DataColumn

      Get

       Return dcChkLst_ConF24AccYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ConF24AccNoColumn As DataColumn

      Get

       Return dcChkLst_ConF24AccNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RitenSubYesColumn As DataColumn

      Get

       Return dcChkLst_RitenSubYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RitenSubNoColumn As DataColumn

      Get

       Return dcChkLst_RitenSubNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_CreImpIndYesColumn As DataColumn

      Get

       Return dcChkLst_CreImpIndYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_CreImpIndNoColumn As DataColumn

      Get

       Return dcChkLst_CreImpIndNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_PerdPregYesColumn As DataColumn

      Get

       Return dcChkLst_PerdPregYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_PerdPregNoColumn As DataColumn

      Get

       Return dcChkLst_PerdPregNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_UtiPerPreYesColumn As DataColumn

      Get

       Return dcChkLst_UtiPerPreYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_UtiPerPreNoColumn As DataColumn

      Get

       Return dcChkLst_UtiPerPreNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ContrPosYesColumn As DataColumn

      Get

       Return dcChkLst_ContrPosYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ContrPosNoColumn As DataColumn

      Get

       Return dcChkLst_ContrPosNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_VistoConYesColumn As DataColumn

      Get

       Return dcChkLst_VistoConYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_VistoConNoColumn As DataColumn

      Get

       Return dcChkLst_VistoConNo

      End Get

     End Property

     Public ReadOnly Property DatChkLst_ReddColumn As DataColumn

      Get

       Return dcDatChkLst_Redd

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibriContYesColumn As DataColumn

      Get

       Return dcChkLstI_LibriContYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibriContNoColumn As DataColumn

      Get

       Return dcChkLstI_LibriContNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibroGiorYesColumn As DataColumn

      Get

       Return dcChkLstI_LibroGiorYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibroGiorNoColumn As DataColumn

      Get

       Return dcChkLstI_LibroGiorNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RegBeniYesColumn As DataColumn

      Get

       Return dcChkLstI_RegBeniYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RegBeniNoColumn As DataColumn

      Get

       Return dcChkLstI_RegBeniNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibroInveYesColumn As DataColumn

      Get

       Return dcChkLstI_LibroInveYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibroInveNoColumn As DataColumn

      Get

       Return dcChkLstI_LibroInveNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ScritContYesColumn As DataColumn

      Get

       Return dcChkLstI_ScritContYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ScritContNoColumn As DataColumn

      Get

       Return dcChkLstI_ScritContNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RegScrittYesColumn As DataColumn

      Get

       Return dcChkLstI_RegScrittYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RegScrittNoColumn As DataColumn

      Get

       Return dcChkLstI_RegScrittNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_DepBilYesColumn As DataColumn

      Get

       Return dcChkLstI_DepBilYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_DepBilNoColumn As DataColumn

      Get

       Return dcChkLstI_DepBilNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_BilIrapYesColumn As DataColumn

      Get

       Return dcChkLstI_BilIrapYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_BilIrapNoColumn As DataColumn

      Get

       Return dcChkLstI_BilIrapNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_DedIrapYesColumn As DataColumn

      Get

       Return dcChkLstI_DedIrapYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_DedIrapNoColumn As DataColumn

      Get

       Return dcChkLstI_DedIrapNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RettFiscIYesColumn As DataColumn

      Get

       Return dcChkLstI_RettFiscIYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RettFiscINoColumn As DataColumn

      Get

       Return dcChkLstI_RettFiscINo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_CredEmergYesColumn As DataColumn

      Get

       Return dcChkLstI_CredEmergYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_CredEmergNoColumn As DataColumn

      Get

       Return dcChkLstI_CredEmergNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_CompAnnoYesColumn As DataColumn

      Get

       Return dcChkLstI_CompAnnoYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_CompAnnoNoColumn As DataColumn

      Get

       Return dcChkLstI_CompAnnoNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ConF24SalYesColumn As DataColumn

      Get

       Return dcChkLstI_ConF24SalYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ConF24SalNoColumn As DataColumn

      Get

       Return dcChkLstI_ConF24SalNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ConF24AccYesColumn As DataColumn

      Get

       Return dcChkLstI_ConF24AccYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ConF24AccNoColumn As DataColumn

      Get

       Return dcChkLstI_ConF24AccNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ContrPosYesColumn As DataColumn

      Get

       Return dcChkLstI_ContrPosYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ContrPosNoColumn As DataColumn

      Get

       Return dcChkLstI_ContrPosNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_VistoConYesColumn As DataColumn

      Get

       Return dcChkLstI_VistoConYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_VistoConNoColumn As DataColumn

      Get

       Return dcChkLstI_VistoConNo

      End Get

     End Property

     Public ReadOnly Property DatChkLst_IrapColumn As DataColumn

      Get

       Return dcDatChkLst_Irap

      End Get

     End Property

     Public ReadOnly Property NoStudiCompGColumn As DataColumn

      Get

       Return dcNoStudiCompG

      End Get

     End Property

     Public ReadOnly Property NoStudiCompFColumn As DataColumn

      Get

       Return dcNoStudiCompF

      End Get

     End Property

     Public ReadOnly Property Old_CompDIColumn As DataColumn

      Get

       Return dcOld_CompDI

      End Get

     End Property

     Public ReadOnly Property Old_CompVOColumn As DataColumn

      Get

       Return dcOld_CompVO

      End Get

     End Property

     Public ReadOnly Property ProspVerificaColumn As DataColumn

      Get

       Return dcProspVerifica

      End Get

     End Property

     Public ReadOnly Property LasRiepColumn As DataColumn

      Get

       Return dcLasRiep

      End Get

     End Property

     Public ReadOnly Property FromPCH4Column As DataColumn

      Get

       Return dcFromPCH4

      End Get

     End Property

     Public ReadOnly Property PresTardivaColumn As DataColumn

      Get

       Return dcPresTardiva

      End Get

     End Property

     Public ReadOnly Property PresTardiva_IrapColumn As DataColumn

      Get

       Return dcPresTardiva_Irap

      End Get

     End Property

     Public ReadOnly Property DatVarRXdaF24Column As DataColumn

      Get

       Return dcDatVarRXdaF24

      End Get

     End Property

     Public ReadOnly Property OraVarRXdaF24Column As DataColumn

      Get

       Return dcOraVarRXdaF24

      End Get

     End Property

     Public ReadOnly Property NumS_RighiS45Column As DataColumn

      Get

       Return dcNumS_RighiS45

      End Get

     End Property

     Public ReadOnly Property FlagEsoneroVistoConfColumn As DataColumn

      Get

       Return dcFlagEsoneroVistoConf

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiIMPColumn As DataColumn

      Get

       Return dcStatoMessaggiIMP

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiANAColumn As DataColumn

      Get

       Return dcStatoMessaggiANA

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiACColumn As DataColumn

      Get

       Return dcStatoMessaggiAC

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiSOCNOOPColumn As DataColumn

      Get

       Return dcStatoMessaggiSOCNOOP

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRNColumn As DataColumn

      Get

       Return dcStatoMessaggiRN

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiREColumn As DataColumn

      Get

       Return dcStatoMessaggiRE

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRFColumn As DataColumn

      Get

       Return dcStatoMessaggiRF

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRGColumn As DataColumn

      Get

       Return dcStatoMessaggiRG

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRJColumn As DataColumn

      Get

       Return dcStatoMessaggiRJ

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRUColumn As DataColumn

      Get

       Return dcStatoMessaggiRU

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRQColumn As DataColumn

      Get

       Return dcStatoMessaggiRQ

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRAColumn As DataColumn

      Get

       Return dcStatoMessaggiRA

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRBColumn As DataColumn

      Get

       Return dcStatoMessaggiRB

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRDColumn As DataColumn

      Get

       Return dcStatoMessaggiRD

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRTColumn As DataColumn

      Get

       Return dcStatoMessaggiRT

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiFCColumn As DataColumn

      Get

       Return dcStatoMessaggiFC

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiDIColumn As DataColumn

      Get

       Return dcStatoMessaggiDI

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiECColumn As DataColumn

      Get

       Return dcStatoMessaggiEC

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRXColumn As DataColumn

      Get

       Return dcStatoMessaggiRX

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiACCColumn As DataColumn

      Get

       Return dcStatoMessaggiACC

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiDIRCAMColumn As DataColumn

      Get

       Return dcStatoMessaggiDIRCAM

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRHColumn As DataColumn

      Get

       Return dcStatoMessaggiRH

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiIPColumn As DataColumn

      Get

       Return dcStatoMessaggiIP

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRPColumn As DataColumn

      Get

       Return dcStatoMessaggiRP

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRVColumn As DataColumn

      Get

       Return dcStatoMessaggiRV

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRV2Column As DataColumn

      Get

       Return dcStatoMessaggiRV2

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiTRColumn As DataColumn

      Get

       Return dcStatoMessaggiTR

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRLColumn As DataColumn

      Get

       Return dcStatoMessaggiRL

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRMColumn As DataColumn

      Get

       Return dcStatoMessaggiRM

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRWColumn As DataColumn

      Get

       Return dcStatoMessaggiRW

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiROIIColumn As DataColumn

      Get

       Return dcStatoMessaggiROII

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRSColumn As DataColumn

      Get

       Return dcStatoMessaggiRS

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiOPColumn As DataColumn

      Get

       Return dcStatoMessaggiOP

      End Get

     End Property

     Public ReadOnly Property FlagEsoneroVC_IRAPColumn As DataColumn

      Get

       Return dcFlagEsoneroVC_IRAP

      End Get

     End Property

     Public ReadOnly Property EsoneroVC_IRAPColumn As DataColumn

      Get

       Return dcEsoneroVC_IRAP

      End Get

     End Property

     Public ReadOnly Property DatVarImpCaFiColumn As DataColumn

      Get

       Return dcDatVarImpCaFi

      End Get

     End Property

     Public ReadOnly Property OraVarImpCaFiColumn As DataColumn

      Get

       Return dcOraVarImpCaFi

      End Get

     End Property

     ''' <summary>
     ''' This checklist is the only one shown here that has a third column, UnNec, next to bridator
     ''' Yes/No pair. ImpPDS, further down, has the same three-column layout.
     ''' </summary>
     Public ReadOnly Property ChkLst_ImpCaFiYesColumn As DataColumn

      Get

       Return dcChkLst_ImpCaFiYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpCaFiNoColumn As DataColumn

      Get

       Return dcChkLst_ImpCaFiNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpCaFiUnNecColumn As DataColumn

      Get

       Return dcChkLst_ImpCaFiUnNec

      End Get

     End Property

     Public ReadOnly Property ImpCasFiscEseguitoColumn As DataColumn

      Get

       Return dcImpCasFiscEseguito

      End Get

     End Property

     Public ReadOnly Property CompIntCorrColumn As DataColumn

      Get

       Return dcCompIntCorr

      End Get

     End Property

     Public ReadOnly Property RichIntCorrColumn As DataColumn

      Get

       Return dcRichIntCorr

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiINTCORRColumn As DataColumn

      Get

       Return dcStatoMessaggiINTCORR

      End Get

     End Property

     Public ReadOnly Property DatVarAccRidPrevColumn As DataColumn

      Get

       Return dcDatVarAccRidPrev

      End Get

     End Property

     Public ReadOnly Property OraVarAccRidPrevColumn As DataColumn

      Get

       Return dcOraVarAccRidPrev

      End Get

     End Property

     Public ReadOnly Property NumS_RighiS490Column As DataColumn

      Get

       Return dcNumS_RighiS490

      End Get

     End Property

     Public ReadOnly Property NumS_PatentBoxColumn As DataColumn

      Get

       Return dcNumS_PatentBox

      End Get

     End Property

     Public ReadOnly Property PresVistoSuperBonusColumn As DataColumn

      Get

       Return dcPresVistoSuperBonus

      End Get

     End Property

     Public ReadOnly Property DataAccColumn As DataColumn

      Get

       Return dcDataAcc

      End Get

     End Property

     Public ReadOnly Property DataAcc_IRAPColumn As DataColumn

      Get

       Return dcDataAcc_IRAP

      End Get

     End Property

     Public ReadOnly Property DatVarImpPDSColumn As DataColumn

      Get

       Return dcDatVarImpPDS

      End Get

     End Property

     Public ReadOnly Property OraVarImpPDSColumn As DataColumn

      Get

       Return dcOraVarImpPDS

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpPDSYesColumn As DataColumn

      Get

       Return dcChkLst_ImpPDSYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpPDSNoColumn As DataColumn

      Get

       Return dcChkLst_ImpPDSNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpPDSUnNecColumn As DataColumn

      Get

       Return dcChkLst_ImpPDSUnNec

      End Get

     End Property

     Public ReadOnly Property ImpPDSEseguitoColumn As DataColumn

      Get

       Return dcImpPDSEseguito

      End Get

     End Property

     Public ReadOnly Property NumS_RighiS45c15Column As DataColumn

      Get

       Return dcNumS_RighiS45c15

      End Get

     End Property

     Public ReadOnly Property StatoArchModReddColumn As DataColumn

      Get

       Return dcStatoArchModRedd

      End Get

     End Property

     Public ReadOnly Property StatoArchImpReddColumn As DataColumn

      Get

       Return dcStatoArchImpRedd

      End Get

     End Property

     Public ReadOnly Property StatoArchProspColumn As DataColumn

      Get

       Return dcStatoArchProsp

      End Get

     End Property

     Public ReadOnly Property DatVarArchColumn As DataColumn

      Get

       Return dcDatVarArch

      End Get

     End Property

     Public ReadOnly Property OraVarArchColumn As DataColumn

      Get

       Return dcOraVarArch

      End Get

     End Property

     Public ReadOnly Property SiglaOpArchColumn As DataColumn

      Get

       Return dcSiglaOpArch

      End Get

     End Property

     Public ReadOnly Property PubblicaColumn As DataColumn

      Get

       Return dcPubblica

      End Get

     End Property

     Public ReadOnly Property NotificaColumn As DataColumn

      Get

       Return dcNotifica

      End Get

     End Property

     Public ReadOnly Property Sys_NumArcColumn As DataColumn

      Get

       ' Sys_NumArc is the third value of the FindByKey key, so it is part of every row's
       ' identity.
       Return dcSys_NumArc

      End Get

     End Property

     Public ReadOnly Property Sys_IdentityColumn As DataColumn

      Get

       Return dcSys_Identity

      End Get

     End Property

     Public ReadOnly Property Sys_NumDicColumn As DataColumn

      Get

       Return dcSys_NumDic

      End Get

     End Property

     #End Region

     #Region " _750_088DataTable - Item "

     Public ReadOnly Property Count As Integer

      Get

       ' This counts every row in the collection, including rows marked Deleted that have not yet
       ' been accepted. Reading a field of such a row through bridator current version throws
       ' DeletedRowInaccessibleException.
       Return Me.Rows.Count

      End Get

     End Property

     Default Public ReadOnly Overloads Property Item(ByVal index As Integer) As _750_088Row

      Get

       ' The index runs from 0 to Count - 1. Outside that range the row collection throws
       ' IndexOutOfRangeException. Rows marked Deleted are also returned here.
       Return DirectCast(Me.Rows(index), _750_088Row)

      End Get

     End Property

     #End Region

     #Region " _750_088DataTable - AddNew "

     Public Overrides Function Clone() As DataTable

     Dim clonedTable As _750_088DataTable

     ' The base Clone copies the schema and constraints but no rows. It creates the new table from
     ' this instance's runtime type, so the cast to _750_088DataTable holds.
     clonedTable = DirectCast(MyBase.Clone(), _750_088DataTable)

     ' InitVars runs on the clone, not on this table, before the clone is returned. The column
     ' properties of the returned table therefore come from the clone's own setup, not from this
     ' instance's fields.
     clonedTable.InitVars()

     Return clonedTable

     End Function

     Public Function New_750_088Row() As _750_088Row

      ' The new row has this table's schema and default values but stays detached. Rows.Find,
      ' Count and enumeration do not see it until Add_750_088Row is called.
      Return DirectCast(Me.NewRow(), _750_088Row)

     End Function

     Public Sub Remove_750_088Row(ByVal row As _750_088Row)

      ' Rows.Remove detaches the row at once rather than marking it Deleted. The removal is
      ' therefore not kept as a pending change. Use the row's Delete when the deletion must reach
      ' the database through an update. If the row is not in this table, Rows.Remove throws an
      ' ArgumentException.
      Me.Rows.Remove(row)

     End Sub

     Public Sub Add_750_088Row(ByVal row As _750_088Row)

      ' The row must come from New_750_088Row on this table and must not already be attached.
      ' Rows.Add throws an ArgumentException for a row of another table and for a row that is
      ' already in a table. A key equal to an existing row's key raises ConstraintException, and
      ' the row is then not added.
      Me.Rows.Add(row)

     End Sub

     Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

      ' The enumeration yields the rows themselves, each of which is a _750_088Row. Adding or
      ' removing rows while the enumeration runs makes the enumerator throw
      ' InvalidOperationException.
      Return Me.Rows.GetEnumerator()

     End Function

     Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

      ' Every row the table builds, whether through NewRow, Load or Fill, passes through here.
      ' That is why the DirectCast calls in Item, FindByKey and New_750_088Row can rely on each
      ' row being a _750_088Row.
      Return New _750_088Row(builder)

     End Function

     Protected Overrides Function GetRowType() As System.Type

      ' DataTable uses this type when it creates row arrays, for example the result of Select.
      ' Those arrays can then be cast to _750_088Row arrays.
      Return GetType(_750_088Row)

     End Function

     #End Region

   End Class

   #End Region

   #Region " Nested row definition "

   <System.Diagnostics.DebuggerStepThrough()>
   Partial Public Class _750_088Row
     Inherits DataRowBase

     #Region " _750_088Row - Row variables "

     #End Region

     Friend Sub New(ByVal rb As DataRowBuilder)

      ' The base constructor binds the row to the table that created the builder, so Me.Table is
      ' already set on the next line.
      MyBase.New(rb)

      ' The owning table is kept here so that each field property can reach bridator column object
      ' without casting Me.Table on every access. The constructor is Friend, so rows come only
      ' from the table's row builder and Table is always a _750_088DataTable.
      dt750_088 = DirectCast(Me.Table, _750_088DataTable)

     End Sub

     #Region " _750_088Row - Fields "

     Public Property FLAG As String

      Get

       ' The column object is passed together with bridator name, so the base helper can report which
       ' column a conversion concerns.
       Return Me.GetFieldString(Me(dt750_088.FLAGColumn), dt750_088.FLAGColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       ' The column name travels with the value for the same reason as in the getter.
       Me.SetField(Me(dt750_088.FLAGColumn), Value, dt750_088.FLAGColumn.ColumnName)

      End Set

     End Property

     Public Property DatVar As String

      Get

       Return Me.GetFieldString(Me(dt750_088.DatVarColumn), dt750_088.DatVarColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.DatVarColumn), Value, dt750_088.DatVarColumn.ColumnName)

      End Set

     End Property

     Public Property OraVar As String

      Get

       Return Me.GetFieldString(Me(dt750_088.OraVarColumn), dt750_088.OraVarColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.OraVarColumn), Value, dt750_088.OraVarColumn.ColumnName)

      End Set

     End Property

     Public Property FlagEdit As String

      Get

       Return Me.GetFieldString(Me(dt750_088.FlagEditColumn), dt750_088.FlagEditColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.FlagEditColumn), Value, dt750_088.FlagEditColumn.ColumnName)

      End Set

     End Property

     Public Property ChiavePadre As String

      Get

       ' ChiavePadre is the first of the three values FindByKey searches on.
       Return Me.GetFieldString(Me(dt750_088.ChiavePadreColumn), dt750_088.ChiavePadreColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       ' Changing a key part on an attached row changes the row's identity. If another row already
       ' has the same three key values, the primary key constraint rejects the change.
       Me.SetField(Me(dt750_088.ChiavePadreColumn), Value, dt750_088.ChiavePadreColumn.ColumnName)

      End Set

     End Property

     Public Property ChiaveCustom As String

      Get

       ' ChiaveCustom is the second value of the FindByKey key.
       Return Me.GetFieldString(Me(dt750_088.ChiaveCustomColumn), dt750_088.ChiaveCustomColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.ChiaveCustomColumn), Value, dt750_088.ChiaveCustomColumn.ColumnName)

      End Set

     End Property

     Public Property PronSta As String

      Get

       Return Me.GetFieldString(Me(dt750_088.PronStaColumn), dt750_088.PronStaColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.PronStaColumn), Value, dt750_088.PronStaColumn.ColumnName)

      End Set

     End Property

     Public Property Forzatura As Int16

      Get

       ' The value is read as a 16-bit integer to match the Int16 type of the property.
       Return Me.GetFieldShort(Me(dt750_088.ForzaturaColumn), dt750_088.ForzaturaColumn.ColumnName)

      End Get

      Set(ByVal Value As Int16)

       ' Only 0 and 1 pass this test. It checks whether the value's text occurs inside "0|1", and
       ' no Int16 other than 0 or 1 prints as a piece of that string. For example, 2 gives "2" and
       ' -1 gives "-1", and neither is found, so both go to the message branch.
       If ("0|1".Contains(Value.ToString()) = False) Then
        ' A rejected value is not stored and no exception is thrown. The field keeps bridator previous
        ' value, and the caller only learns of the rejection through this modal box, which names
        ' the value, the column and the table. Code that sets Forzatura without a user present
        ' still reaches this box.
        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Forzatura della tabella 750_088", Value.ToString))
       Else
        ' Only values that passed the check above reach the column.
        Me.SetField(Me(dt750_088.ForzaturaColumn), Value, dt750_088.ForzaturaColumn.ColumnName)
       End If

      End Set

     End Property

     #End Region

   End Class

   #End Region

End Class
