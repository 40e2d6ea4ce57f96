Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase


    Partial Public Class X802RFDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

#Region " Column "

        ''' <summary>
        ''' Each column property returns a cached field instead of looking the column up by name. A
        ''' column is reachable this way only once it has bridator own field set for this table instance.
        ''' </summary>
        Public ReadOnly Property X802_S71_c1BancheColumn() As DataColumn
            Get
                Return dcX802_S71_c1Banche
            End Get
        End Property

        Public ReadOnly Property X802_S71_c2BancheColumn() As DataColumn
            Get
                Return dcX802_S71_c2Banche
            End Get
        End Property

        Public ReadOnly Property X802_S72_c1AltrePassColumn() As DataColumn
            Get
                Return dcX802_S72_c1AltrePass
            End Get
        End Property

        Public ReadOnly Property X802_S72_c2AltrePassColumn() As DataColumn
            Get
                Return dcX802_S72_c2AltrePass
            End Get
        End Property

        Public ReadOnly Property X802_S73_c1ImpDiffColumn() As DataColumn
            Get
                Return dcX802_S73_c1ImpDiff
            End Get
        End Property

        Public ReadOnly Property X802_S73_c2ImpDiffColumn() As DataColumn
            Get
                Return dcX802_S73_c2ImpDiff
            End Get
        End Property

        Public ReadOnly Property X802_S74_c1FondiColumn() As DataColumn
            Get
                Return dcX802_S74_c1Fondi
            End Get
        End Property

        Public ReadOnly Property X802_S74_c2FondiColumn() As DataColumn
            Get
                Return dcX802_S74_c2Fondi
            End Get
        End Property

        Public ReadOnly Property X802_S74_c3FondiColumn() As DataColumn
            Get
                Return dcX802_S74_c3Fondi
            End Get
        End Property

        Public ReadOnly Property X802_S74_c4FondiColumn() As DataColumn
            Get
                Return dcX802_S74_c4Fondi
            End Get
        End Property

        Public ReadOnly Property X802_S75_c1DebitiColumn() As DataColumn
            Get
                Return dcX802_S75_c1Debiti
            End Get
        End Property

        Public ReadOnly Property X802_S75_c2DebitiColumn() As DataColumn
            Get
                Return dcX802_S75_c2Debiti
            End Get
        End Property

        Public ReadOnly Property X802_S76_c1FinanzColumn() As DataColumn
            Get
                Return dcX802_S76_c1Finanz
            End Get
        End Property

        Public ReadOnly Property X802_S76_c2FinanzColumn() As DataColumn
            Get
                Return dcX802_S76_c2Finanz
            End Get
        End Property

        Public ReadOnly Property X802_S77_c1AnticipiColumn() As DataColumn
            Get
                Return dcX802_S77_c1Anticipi
            End Get
        End Property

        Public ReadOnly Property X802_S77_c2AnticipiColumn() As DataColumn
            Get
                Return dcX802_S77_c2Anticipi
            End Get
        End Property

        Public ReadOnly Property X802_S78_c1PassivitaColumn() As DataColumn
            Get
                Return dcX802_S78_c1Passivita
            End Get
        End Property

        Public ReadOnly Property X802_S78_c2PassivitaColumn() As DataColumn
            Get
                Return dcX802_S78_c2Passivita
            End Get
        End Property

        Public ReadOnly Property X802_S79RicaviColumn() As DataColumn
            Get
                Return dcX802_S79Ricavi
            End Get
        End Property

        Public ReadOnly Property X802_S80AltriRicColumn() As DataColumn
            Get
                Return dcX802_S80AltriRic
            End Get
        End Property

        Public ReadOnly Property X802_S81VarRimanenzeColumn() As DataColumn
            Get
                Return dcX802_S81VarRimanenze
            End Get
        End Property

        Public ReadOnly Property X802_S82MateriePrimeColumn() As DataColumn
            Get
                Return dcX802_S82MateriePrime
            End Get
        End Property

        Public ReadOnly Property X802_S83CostiDipColumn() As DataColumn
            Get
                Return dcX802_S83CostiDip
            End Get
        End Property

        Public ReadOnly Property X802_S84SvalAmmColumn() As DataColumn
            Get
                Return dcX802_S84SvalAmm
            End Get
        End Property

        Public ReadOnly Property X802_S85AltriCostiColumn() As DataColumn
            Get
                Return dcX802_S85AltriCosti
            End Get
        End Property

        Public ReadOnly Property X802_S86CostiTotColumn() As DataColumn
            Get
                Return dcX802_S86CostiTot
            End Get
        End Property

        Public ReadOnly Property X802_S88RicaviDestColumn() As DataColumn
            Get
                Return dcX802_S88RicaviDest
            End Get
        End Property

        Public ReadOnly Property X802_S89CostiDestColumn() As DataColumn
            Get
                Return dcX802_S89CostiDest
            End Get
        End Property

        Public ReadOnly Property X802_S91AltriRicDestColumn() As DataColumn
            Get
                Return dcX802_S91AltriRicDest
            End Get
        End Property

        Public ReadOnly Property X802_S92CostiDistribColumn() As DataColumn
            Get
                Return dcX802_S92CostiDistrib
            End Get
        End Property

        Public ReadOnly Property X802_S93CostiAmmColumn() As DataColumn
            Get
                Return dcX802_S93CostiAmm
            End Get
        End Property

        Public ReadOnly Property X802_S94AltriCostiOpColumn() As DataColumn
            Get
                Return dcX802_S94AltriCostiOp
            End Get
        End Property

        Public ReadOnly Property X802_S97ImmImmatColumn() As DataColumn
            Get
                Return dcX802_S97ImmImmat
            End Get
        End Property

        Public ReadOnly Property X802_S98_c1FdoAmmortColumn() As DataColumn
            Get
                Return dcX802_S98_c1FdoAmmort
            End Get
        End Property

        Public ReadOnly Property X802_S98_c2ImmMatColumn() As DataColumn
            Get
                Return dcX802_S98_c2ImmMat
            End Get
        End Property

        Public ReadOnly Property X802_S99ImmFinColumn() As DataColumn
            Get
                Return dcX802_S99ImmFin
            End Get
        End Property

        Public ReadOnly Property X802_S100RimanenzeColumn() As DataColumn
            Get
                Return dcX802_S100Rimanenze
            End Get
        End Property

        Public ReadOnly Property X802_S101CrClientiColumn() As DataColumn
            Get
                Return dcX802_S101CrClienti
            End Get
        End Property

        Public ReadOnly Property X802_S102AltriCredColumn() As DataColumn
            Get
                Return dcX802_S102AltriCred
            End Get
        End Property

        Public ReadOnly Property X802_S103AttFinNoImmColumn() As DataColumn
            Get
                Return dcX802_S103AttFinNoImm
            End Get
        End Property

        Public ReadOnly Property X802_S104DispLiqColumn() As DataColumn
            Get
                Return dcX802_S104DispLiq
            End Get
        End Property

        Public ReadOnly Property X802_S105RatRiscAttColumn() As DataColumn
            Get
                Return dcX802_S105RatRiscAtt
            End Get
        End Property

        Public ReadOnly Property X802_S107PNColumn() As DataColumn
            Get
                Return dcX802_S107PN
            End Get
        End Property

        Public ReadOnly Property X802_S108FdoRiscColumn() As DataColumn
            Get
                Return dcX802_S108FdoRisc
            End Get
        End Property

        Public ReadOnly Property X802_S109TFRColumn() As DataColumn
            Get
                Return dcX802_S109TFR
            End Get
        End Property

        Public ReadOnly Property X802_S110DebEntro12Column() As DataColumn
            Get
                Return dcX802_S110DebEntro12
            End Get
        End Property

        Public ReadOnly Property X802_S111DebOltre12Column() As DataColumn
            Get
                Return dcX802_S111DebOltre12
            End Get
        End Property

        Public ReadOnly Property X802_S112DebForColumn() As DataColumn
            Get
                Return dcX802_S112DebFor
            End Get
        End Property

        Public ReadOnly Property X802_S113AltriDebColumn() As DataColumn
            Get
                Return dcX802_S113AltriDeb
            End Get
        End Property

        Public ReadOnly Property X802_S114RatRiscPassColumn() As DataColumn
            Get
                Return dcX802_S114RatRiscPass
            End Get
        End Property

        Public ReadOnly Property X802_S116RicColumn() As DataColumn
            Get
                Return dcX802_S116Ric
            End Get
        End Property

        Public ReadOnly Property X802_S117_c1CostiDipColumn() As DataColumn
            Get
                Return dcX802_S117_c1CostiDip
            End Get
        End Property

        Public ReadOnly Property X802_S117_c2CostiColumn() As DataColumn
            Get
                Return dcX802_S117_c2Costi
            End Get
        End Property

        Public ReadOnly Property X802_S118_c2MinusvColumn() As DataColumn
            Get
                Return dcX802_S118_c2Minusv
            End Get
        End Property

        Public ReadOnly Property X802_S119_c2MinusvColumn() As DataColumn
            Get
                Return dcX802_S119_c2Minusv
            End Get
        End Property

        Public ReadOnly Property X802_S119_c4MinusvColumn() As DataColumn
            Get
                Return dcX802_S119_c4Minusv
            End Get
        End Property

        Public ReadOnly Property X802_S119_c5DividendiColumn() As DataColumn
            Get
                Return dcX802_S119_c5Dividendi
            End Get
        End Property

        Public ReadOnly Property X802_TraVariazioneColumn() As DataColumn
            Get
                Return dcX802_TraVariazione
            End Get
        End Property

        Public ReadOnly Property X802_S120VarCritValColumn() As DataColumn
            Get
                Return dcX802_S120VarCritVal
            End Get
        End Property

        Public ReadOnly Property X802_TotaleErogColumn() As DataColumn
            Get
                Return dcX802_TotaleErog
            End Get
        End Property

        Public ReadOnly Property X802_ErogLibLettAColumn() As DataColumn
            Get
                Return dcX802_ErogLibLettA
            End Get
        End Property

        Public ReadOnly Property X802_ErogLibLettBColumn() As DataColumn
            Get
                Return dcX802_ErogLibLettB
            End Get
        End Property

        Public ReadOnly Property X802_ErogLibLettDColumn() As DataColumn
            Get
                Return dcX802_ErogLibLettD
            End Get
        End Property

        Public ReadOnly Property X802_ErogLibLettGColumn() As DataColumn
            Get
                Return dcX802_ErogLibLettG
            End Get
        End Property

        Public ReadOnly Property X802_ErogLibLettHColumn() As DataColumn
            Get
                Return dcX802_ErogLibLettH
            End Get
        End Property

        Public ReadOnly Property X802_ErogLibLettOColumn() As DataColumn
            Get
                Return dcX802_ErogLibLettO
            End Get
        End Property

        Public ReadOnly Property X802_ErogLibLettO_terColumn() As DataColumn
            Get
                Return dcX802_ErogLibLettO_ter
            End Get
        End Property

        Public ReadOnly Property X802_ErogLibLettDedColumn() As DataColumn
            Get
                Return dcX802_ErogLibLettDed
            End Get
        End Property

        Public ReadOnly Property X802_RicaviColumn() As DataColumn
            Get
                Return dcX802_Ricavi
            End Get
        End Property

        Public ReadOnly Property X802_RicaviLettFColumn() As DataColumn
            Get
                Return dcX802_RicaviLettF
            End Get
        End Property

        Public ReadOnly Property X802_AltriProvRicColumn() As DataColumn
            Get
                Return dcX802_AltriProvRic
            End Get
        End Property

        Public ReadOnly Property X802_IncrLavIntColumn() As DataColumn
            Get
                Return dcX802_IncrLavInt
            End Get
        End Property

        Public ReadOnly Property X802_AltriCompPosImpColumn() As DataColumn
            Get
                Return dcX802_AltriCompPosImp
            End Get
        End Property

        ''' <summary>
        ''' Filler columns are exposed like the others. They have a place in the layout even though
        ''' no field here reads or writes them by name.
        ''' </summary>
        Public ReadOnly Property X802_Filler10Column() As DataColumn
            Get
                Return dcX802_Filler10
            End Get
        End Property

        Public ReadOnly Property X802_Filler11Column() As DataColumn
            Get
                Return dcX802_Filler11
            End Get
        End Property

        Public ReadOnly Property X802_EsIniOpereColumn() As DataColumn
            Get
                Return dcX802_EsIniOpere
            End Get
        End Property

        Public ReadOnly Property X802_Filler12Column() As DataColumn
            Get
                Return dcX802_Filler12
            End Get
        End Property

        Public ReadOnly Property X802_RimFinOpereColumn() As DataColumn
            Get
                Return dcX802_RimFinOpere
            End Get
        End Property

        Public ReadOnly Property X802_RicAggioFissoColumn() As DataColumn
            Get
                Return dcX802_RicAggioFisso
            End Get
        End Property

        Public ReadOnly Property X802_EsIniAggFissoColumn() As DataColumn
            Get
                Return dcX802_EsIniAggFisso
            End Get
        End Property

        Public ReadOnly Property X802_RimFinAggFissoColumn() As DataColumn
            Get
                Return dcX802_RimFinAggFisso
            End Get
        End Property

        Public ReadOnly Property X802_CostiAggFissoColumn() As DataColumn
            Get
                Return dcX802_CostiAggFisso
            End Get
        End Property

        Public ReadOnly Property X802_BeniDistrAggioColumn() As DataColumn
            Get
                Return dcX802_BeniDistrAggio
            End Get
        End Property

        Public ReadOnly Property X802_EsIniMerci_TotColumn() As DataColumn
            Get
                Return dcX802_EsIniMerci_Tot
            End Get
        End Property

        Public ReadOnly Property X802_RimFinMerci_TotColumn() As DataColumn
            Get
                Return dcX802_RimFinMerci_Tot
            End Get
        End Property

        Public ReadOnly Property X802_CostiMatPrimeColumn() As DataColumn
            Get
                Return dcX802_CostiMatPrime
            End Get
        End Property

        Public ReadOnly Property X802_CostiProdServColumn() As DataColumn
            Get
                Return dcX802_CostiProdServ
            End Get
        End Property

        Public ReadOnly Property X802_Filler13Column() As DataColumn
            Get
                Return dcX802_Filler13
            End Get
        End Property

        Public ReadOnly Property X802_ContrAmmSociColumn() As DataColumn
            Get
                Return dcX802_ContrAmmSoci
            End Get
        End Property

        Public ReadOnly Property X802_AltriCostiServColumn() As DataColumn
            Get
                Return dcX802_AltriCostiServ
            End Get
        End Property

        Public ReadOnly Property X802_LeasingBeniMobColumn() As DataColumn
            Get
                Return dcX802_LeasingBeniMob
            End Get
        End Property

        Public ReadOnly Property X802_GodBMobNoFinColumn() As DataColumn
            Get
                Return dcX802_GodBMobNoFin
            End Get
        End Property

        Public ReadOnly Property X802_CanoniB_StrumColumn() As DataColumn
            Get
                Return dcX802_CanoniB_Strum
            End Get
        End Property

        Public ReadOnly Property X802_Filler14Column() As DataColumn
            Get
                Return dcX802_Filler14
            End Get
        End Property

        Public ReadOnly Property X802_AltriCostiGodBeniColumn() As DataColumn
            Get
                Return dcX802_AltriCostiGodBeni
            End Get
        End Property

        Public ReadOnly Property X802_AltreSpProfEstColumn() As DataColumn
            Get
                Return dcX802_AltreSpProfEst
            End Get
        End Property

        Public ReadOnly Property X802_Filler15Column() As DataColumn
            Get
                Return dcX802_Filler15
            End Get
        End Property

        Public ReadOnly Property X802_AltreSpCoCoCoColumn() As DataColumn
            Get
                Return dcX802_AltreSpCoCoCo
            End Get
        End Property

        Public ReadOnly Property X802_AltreSpLavDipColumn() As DataColumn
            Get
                Return dcX802_AltreSpLavDip
            End Get
        End Property

        Public ReadOnly Property X802_AmmBeniStrumColumn() As DataColumn
            Get
                Return dcX802_AmmBeniStrum
            End Get
        End Property

        Public ReadOnly Property X802_SpBeni516EuroColumn() As DataColumn
            Get
                Return dcX802_SpBeni516Euro
            End Get
        End Property

        Public ReadOnly Property X802_AltreQuoteAmmColumn() As DataColumn
            Get
                Return dcX802_AltreQuoteAmm
            End Get
        End Property

        Public ReadOnly Property X802_AccantonamentiColumn() As DataColumn
            Get
                Return dcX802_Accantonamenti
            End Get
        End Property

        Public ReadOnly Property X802_Filler16Column() As DataColumn
            Get
                Return dcX802_Filler16
            End Get
        End Property

        Public ReadOnly Property X802_AssSoloLavoroColumn() As DataColumn
            Get
                Return dcX802_AssSoloLavoro
            End Get
        End Property

        Public ReadOnly Property X802_TrasferimentiColumn() As DataColumn
            Get
                Return dcX802_Trasferimenti
            End Get
        End Property

        Public ReadOnly Property X802_MinusvalenzeF23Column() As DataColumn
            Get
                Return dcX802_MinusvalenzeF23
            End Get
        End Property

        Public ReadOnly Property X802_AccTFRFondiColumn() As DataColumn
            Get
                Return dcX802_AccTFRFondi
            End Get
        End Property

        Public ReadOnly Property X802_ImpIndirEsCorrColumn() As DataColumn
            Get
                Return dcX802_ImpIndirEsCorr
            End Get
        End Property

        Public ReadOnly Property X802_ErogLibDaContabColumn() As DataColumn
            Get
                Return dcX802_ErogLibDaContab
            End Get
        End Property

        Public ReadOnly Property X802_CostiEsCorrColumn() As DataColumn
            Get
                Return dcX802_CostiEsCorr
            End Get
        End Property

        Public ReadOnly Property X802_AltriCompNegColumn() As DataColumn
            Get
                Return dcX802_AltriCompNeg
            End Get
        End Property

        Public ReadOnly Property X802_Ind_RicAltroColumn() As DataColumn
            Get
                Return dcX802_Ind_RicAltro
            End Get
        End Property

        Public ReadOnly Property X802_Ind_RicRemTitColumn() As DataColumn
            Get
                Return dcX802_Ind_RicRemTit
            End Get
        End Property

        Public ReadOnly Property X802_AltroGestFinColumn() As DataColumn
            Get
                Return dcX802_AltroGestFin
            End Get
        End Property

        Public ReadOnly Property X802_Filler17Column() As DataColumn
            Get
                Return dcX802_Filler17
            End Get
        End Property

        Public ReadOnly Property X802_Filler18Column() As DataColumn
            Get
                Return dcX802_Filler18
            End Get
        End Property

        Public ReadOnly Property X802_AltriIntOneriFinColumn() As DataColumn
            Get
                Return dcX802_AltriIntOneriFin
            End Get
        End Property

        Public ReadOnly Property X802_Filler19Column() As DataColumn
            Get
                Return dcX802_Filler19
            End Get
        End Property

        Public ReadOnly Property X802_BeniLocFinColumn() As DataColumn
            Get
                Return dcX802_BeniLocFin
            End Get
        End Property

        Public ReadOnly Property X802_AltriBeniStrumColumn() As DataColumn
            Get
                Return dcX802_AltriBeniStrum
            End Get
        End Property

        Public ReadOnly Property X802_EsenteIvaColumn() As DataColumn
            Get
                Return dcX802_EsenteIva
            End Get
        End Property

        Public ReadOnly Property X802_VolAffColumn() As DataColumn
            Get
                Return dcX802_VolAff
            End Get
        End Property

        Public ReadOnly Property X802_F32_StudiBColumn() As DataColumn
            Get
                Return dcX802_F32_StudiB
            End Get
        End Property

        Public ReadOnly Property X802_AltreOpColumn() As DataColumn
            Get
                Return dcX802_AltreOp
            End Get
        End Property

        Public ReadOnly Property X802_IvaColumn() As DataColumn
            Get
                Return dcX802_Iva
            End Get
        End Property

        Public ReadOnly Property X802_SplitPaymentColumn() As DataColumn
            Get
                Return dcX802_SplitPayment
            End Get
        End Property

        Public ReadOnly Property X802_IvaDiCuiAnniPrecColumn() As DataColumn
            Get
                Return dcX802_IvaDiCuiAnniPrec
            End Get
        End Property

        Public ReadOnly Property X802_IvaDiCuiAnnoCorrColumn() As DataColumn
            Get
                Return dcX802_IvaDiCuiAnnoCorr
            End Get
        End Property

        Public ReadOnly Property X802_IvaIntrattenimentoColumn() As DataColumn
            Get
                Return dcX802_IvaIntrattenimento
            End Get
        End Property

        Public ReadOnly Property X802_F35_StudiCColumn() As DataColumn
            Get
                Return dcX802_F35_StudiC
            End Get
        End Property

        Public ReadOnly Property X802_AltraIvaColumn() As DataColumn
            Get
                Return dcX802_AltraIva
            End Get
        End Property

        Public ReadOnly Property X802_Filler20Column() As DataColumn
            Get
                Return dcX802_Filler20
            End Get
        End Property

        Public ReadOnly Property X802_Filler21Column() As DataColumn
            Get
                Return dcX802_Filler21
            End Get
        End Property

        Public ReadOnly Property X802_EsenteDocColumn() As DataColumn
            Get
                Return dcX802_EsenteDoc
            End Get
        End Property

        Public ReadOnly Property X802_EsenteNaviIntColumn() As DataColumn
            Get
                Return dcX802_EsenteNaviInt
            End Get
        End Property

        Public ReadOnly Property X802_EsenteNaviIntPlusColumn() As DataColumn
            Get
                Return dcX802_EsenteNaviIntPlus
            End Get
        End Property

        Public ReadOnly Property X802_RicEnoturismo_SPColumn() As DataColumn
            Get
                Return dcX802_RicEnoturismo_SP
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal79Column() As DataColumn
            Get
                Return dcX802_VarDimVal79
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal80Column() As DataColumn
            Get
                Return dcX802_VarDimVal80
            End Get
        End Property

        Public ReadOnly Property X802_RicVendPrestColumn() As DataColumn
            Get
                Return dcX802_RicVendPrest
            End Get
        End Property

        Public ReadOnly Property X802_AltriRicProvColumn() As DataColumn
            Get
                Return dcX802_AltriRicProv
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal75Column() As DataColumn
            Get
                Return dcX802_VarDimVal75
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal76Column() As DataColumn
            Get
                Return dcX802_VarDimVal76
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal81Column() As DataColumn
            Get
                Return dcX802_VarDimVal81
            End Get
        End Property

        Public ReadOnly Property X802_Filler22Column() As DataColumn
            Get
                Return dcX802_Filler22
            End Get
        End Property

        Public ReadOnly Property X802_Filler23Column() As DataColumn
            Get
                Return dcX802_Filler23
            End Get
        End Property

        Public ReadOnly Property X802_FlagCassaColumn() As DataColumn
            Get
                Return dcX802_FlagCassa
            End Get
        End Property

        Public ReadOnly Property X802_CompPosZ901Column() As DataColumn
            Get
                Return dcX802_CompPosZ901
            End Get
        End Property

        Public ReadOnly Property X802_CompPosZ902Column() As DataColumn
            Get
                Return dcX802_CompPosZ902
            End Get
        End Property

        Public ReadOnly Property X802_CompPosZ903Column() As DataColumn
            Get
                Return dcX802_CompPosZ903
            End Get
        End Property

        Public ReadOnly Property X802_CompPosZ904Column() As DataColumn
            Get
                Return dcX802_CompPosZ904
            End Get
        End Property

        Public ReadOnly Property X802_VarAumVal67Column() As DataColumn
            Get
                Return dcX802_VarAumVal67
            End Get
        End Property

        Public ReadOnly Property X802_VarAumVal69Column() As DataColumn
            Get
                Return dcX802_VarAumVal69
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal86Column() As DataColumn
            Get
                Return dcX802_VarDimVal86
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal89Column() As DataColumn
            Get
                Return dcX802_VarDimVal89
            End Get
        End Property

        Public ReadOnly Property X802_VarAumVal41Column() As DataColumn
            Get
                Return dcX802_VarAumVal41
            End Get
        End Property

        Public ReadOnly Property X802_VarAumVal51Column() As DataColumn
            Get
                Return dcX802_VarAumVal51
            End Get
        End Property

        Public ReadOnly Property X802_VarAumVal70Column() As DataColumn
            Get
                Return dcX802_VarAumVal70
            End Get
        End Property

        Public ReadOnly Property X802_VarAumVal71Column() As DataColumn
            Get
                Return dcX802_VarAumVal71
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal51Column() As DataColumn
            Get
                Return dcX802_VarDimVal51
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal91Column() As DataColumn
            Get
                Return dcX802_VarDimVal91
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal92Column() As DataColumn
            Get
                Return dcX802_VarDimVal92
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal93Column() As DataColumn
            Get
                Return dcX802_VarDimVal93
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal94Column() As DataColumn
            Get
                Return dcX802_VarDimVal94
            End Get
        End Property

        Public ReadOnly Property X802_VarDimVal97Column() As DataColumn
            Get
                Return dcX802_VarDimVal97
            End Get
        End Property

#End Region

        Public ReadOnly Property Count() As Integer
            Get
                ' The count includes rows that are deleted but not yet accepted. Such rows are
                ' still reachable through Item, but reading their fields throws.
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As X802RFRow
            Get
                ' An index outside 0 to Count - 1 throws. The cast cannot fail for rows created by
                ' this table.
                Return CType(Me.Rows(index), X802RFRow)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' The base clone copies the schema but not the rows. The copy has the same runtime
            ' type, so the cast holds.
            Dim cln As X802RFDataTable = CType(MyBase.Clone, X802RFDataTable)
            ' InitVars runs on the copy before it is returned, so bridator column properties are set
            ' against the copy's own columns and not this table's.
            cln.InitVars()
            Return cln
        End Function

        Public Function NewX802RFRow() As X802RFRow
            ' The new row is detached. It is not counted and not enumerated until AddX802RFRow or
            ' Rows.Add is called.
            Return CType(Me.NewRow, X802RFRow)
        End Function

        Public Sub RemoveX802RFRow(ByVal row As X802RFRow)
            ' Remove takes the row out at once instead of marking it Deleted. No pending deletion
            ' stays behind for a later update to pick up.
            Me.Rows.Remove(row)
        End Sub

        Public Sub AddX802RFRow(ByVal row As X802RFRow)
            ' The row must have been created by this table and not added yet. A row that belongs
            ' elsewhere, or a second add of the same row, throws.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' This enumerates the untyped Rows collection. Items are still X802RFRow instances, so
            ' For Each with that type works. Deleted rows not yet accepted are included.
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Every row this table creates is an X802RFRow. The casts in Item and NewX802RFRow rely on
        ''' this and would otherwise throw InvalidCastException.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X802RFRow(builder)
        End Function

        ''' <summary>
        ''' This must match the type built in NewRowFromBuilder. The DataTable infrastructure uses
        ''' it when it creates row arrays of this table's row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X802RFRow)
        End Function

        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                ' A missing key gives Nothing, which CInt turns into 0. A value that is not
                ' numeric throws InvalidCastException. The column is not checked against this
                ' table, so any column's metadata can be read.
                Return CInt(dc.ExtendedProperties("ExtTipoCampoOrg"))
            End Get
        End Property

        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                ' A missing key reads as 0, the same as a declared length of zero.
                Return CInt(dc.ExtendedProperties("ExtLenCampoOrg"))
            End Get
        End Property

        Public ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                ' A missing key reads as 0 decimals. This cannot be told apart from a column
                ' declared with no decimals.
                Return CInt(dc.ExtendedProperties("ExtLenDec"))
            End Get
        End Property

        Public ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                ' A missing key reads as 0, in the same way as the other integer metadata.
                Return CInt(dc.ExtendedProperties("ExtTipoValidita"))
            End Get
        End Property

        Public ReadOnly Property RetLenTab() As Integer
            Get
                ' This is a fixed value. Nothing here derives it from the columns or rows, so
                ' adding or removing a column leaves it unchanged.
                Return 4051
            End Get
        End Property

        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                ' A missing key gives Nothing, not "", so callers must handle a null description.
                Return CStr(dc.ExtendedProperties("ExtDescrizioneOrg"))
            End Get
        End Property

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X802RFRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)

            ' This cast succeeds because rows of this type are only built by NewRowFromBuilder on
            ' an X802RFDataTable. The cached table lets every property reach the typed column
            ' accessors without looking them up again.
            dtX802RF = CType(Table, X802RFDataTable)

        End Sub

        Public Property X802_DB7502024TCO() As String
            Get
                Try
                    ' A DBNull cell fails the cast to String and is caught below. Any other
                    ' exception is not caught and reaches the caller, such as reading a deleted or
                    ' detached row.
                    Return CType(Me(Me.dtX802RF.X802_DB7502024TCOColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' In VB both Nothing and "" compare equal to "" here, so either one clears the
                ' column to DBNull rather than storing an empty string.
                If Value = "" Then
                    Me(Me.dtX802RF.X802_DB7502024TCOColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DB7502024TCOColumn) = Left(Value, 0)
                End If
            End Set
        End Property

        Public Property X802_FLAG() As String
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_FLAGColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX802RF.X802_FLAGColumn) = System.Convert.DBNull
                Else
                    ' Only the first character is kept. For example, "SN" is stored as "S".
                    Me(Me.dtX802RF.X802_FLAGColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X802_Chiave() As String
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_ChiaveColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX802RF.X802_ChiaveColumn) = System.Convert.DBNull
                Else
                    ' Only the first 2 characters are kept, so "ABC" is stored as "AB". Two keys
                    ' that differ only after the second character become equal once stored.
                    Me(Me.dtX802RF.X802_ChiaveColumn) = Left(Value, 2)
                End If
            End Set
        End Property

        Public Property X802_CodFis() As String
            Get
                Try
                    ' Empty and null cells both read as "". A caller cannot tell which one was
                    ' stored.
                    Return CType(Me(Me.dtX802RF.X802_CodFisColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX802RF.X802_CodFisColumn) = System.Convert.DBNull
                Else
                    ' Longer input is cut without warning to the first 11 characters. For example,
                    ' "ABCDEFGHIJKLMNOP" is stored as "ABCDEFGHIJK". Shorter input is stored as
                    ' given, without padding.
                    Me(Me.dtX802RF.X802_CodFisColumn) = Left(Value, 11)
                End If
            End Set
        End Property

        Public Property X802_SubIns() As String
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_SubInsColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX802RF.X802_SubInsColumn) = System.Convert.DBNull
                Else
                    ' Only the first character is kept. Extra characters are dropped without an
                    ' error.
                    Me(Me.dtX802RF.X802_SubInsColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X802_IniPer() As Date
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_IniPerColumn), Date)
                Catch e As InvalidCastException
                    ' A DBNull cell fails the cast to Date and reads back as DateTime.MinValue.
                    ' The setter turns that same value back into DBNull, so a read followed by a
                    ' write keeps the cell empty.
                    Return Nothing
                End Try
            End Get
            Set(ByVal Value As Date)
                ' Date cannot be Nothing, so Nothing here means DateTime.MinValue (1 January of
                ' year 1). Assigning that value clears the column to DBNull, so MinValue can never
                ' be stored as a real date.
                If Value = Nothing Then
                    Me(Me.dtX802RF.X802_IniPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IniPerColumn) = Value
                End If
            End Set
        End Property

    End Class

End Class
