Imports Bridator.Framework.Base.Serv_DefBase
Imports System.collections

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial  Public Class _IMP_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' The debugger steps over these accessors unless it is set to include non-user code.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ConsideraVersato() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_088.ConsideraVersatoColumn), Me.dtIMP_088.ConsideraVersatoColumn.ColumnName)
            End Get
            Set
                ' This is a substring test on "0|1", not a list lookup. A Short's text is only
                ' digits and an optional minus sign, so only 0 and 1 pass. For example, 10 gives
                ' "10", which is not in "0|1" and is rejected.
                If Not ("0|1").Contains(Value.ToString()) Then
                    ' A rejected value is only reported in a modal message box. No exception
                    ' reaches the caller, and the column keeps bridator previous value. Any caller that
                    ' needs to know the outcome must read the property back.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ConsideraVersato della tabella IMP_088", Value.ToString()))
                Else
                    ' The value is stored only after it passes the 0/1 check above.
                    Me.SetField(Of Short)(Me(Me.dtIMP_088.ConsideraVersatoColumn), Value, Me.dtIMP_088.ConsideraVersatoColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike ConsideraVersato, this setter has no range check, so any Short value is stored.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TipoBilancio() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_088.TipoBilancioColumn), Me.dtIMP_088.TipoBilancioColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_088.TipoBilancioColumn), Value, Me.dtIMP_088.TipoBilancioColumn.ColumnName)
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_088.Sys_NumArcColumn), Me.dtIMP_088.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.Sys_NumArcColumn), Value, Me.dtIMP_088.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtIMP_088.Sys_IdentityColumn), Me.dtIMP_088.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Integer)(Me(Me.dtIMP_088.Sys_IdentityColumn), Value, Me.dtIMP_088.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtIMP_088.Sys_NumDicColumn), Me.dtIMP_088.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Integer)(Me(Me.dtIMP_088.Sys_NumDicColumn), Value, Me.dtIMP_088.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Navigates the IMP_001IMP_088 relation to the parent return row of this IMP_088 row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _IMP_001RowParent() As _IMP_001Row
            Get
                ' The relation is looked up by name, so this text must match the relation name
                ' registered in the dataset exactly.
                Return DirectCast(Me.GetParentRow(Me.Table.ParentRelations("IMP_001IMP_088")),_IMP_001Row)
            End Get
            Set
                ' Setting a parent copies the parent's key values into this row's linking columns.
                ' Assigning a different parent moves this row to that return.
                Me.SetParentRow(value, Me.Table.ParentRelations("IMP_001IMP_088"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial  Public Class _IMP_280DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements IEnumerable
        ''' <summary>
        ''' These fields cache column references only. They stay Nothing until InitVars runs, and
        ''' any typed accessor used before then has no column to read.
        ''' </summary>
        Private dcFLAG As DataColumn
        
        Private dcDatVar As DataColumn
        
        Private dcOraVar As DataColumn
        
        Private dcFlagEdit As DataColumn
        
        Private dcChiavePadreDic As DataColumn
        
        Private dcChiavePadreCustom As DataColumn
        
        Private dcChiaveCustom As DataColumn
        
        Private dcForzaDati As DataColumn
        
        Private dcPlusv_Rateizz As DataColumn
        
        Private dcPlusv_NoRateizz As DataColumn
        
        Private dcComp95c5_Es As DataColumn
        
        Private dcComp95c5NoSoc_Es As DataColumn
        
        Private dcSpeseMan As DataColumn
        
        Private dcSpeseMan_Es As DataColumn
        
        Private dcComp95c5Prof_Es As DataColumn
        
        Private dcComp95c5NoSocCo_Es As DataColumn
        
        Private dcSpeTrasf As DataColumn
        
        Private dcImpIndirEsCorr As DataColumn
        
        Private dcIMU_IRAP_Ded As DataColumn
        
        Private dcDedAuto As DataColumn
        
        Private dcCostiEsCorr As DataColumn
        
        Private dcDivInded As DataColumn
        
        Private dcDivBlackList_Ind As DataColumn
        
        Private dcInd_RicAltro As DataColumn
        
        Private dcInd_RicRemTit As DataColumn
        
        Private dcIntPass_Ind As DataColumn
        
        Private dcSpRappr As DataColumn
        
        Private dcRicaviLettF As DataColumn
        
        Private dcAltriProvRic As DataColumn
        
        Private dcIncrLavInt As DataColumn
        
        Private dcEsistArt93c5 As DataColumn
        
        Private dcAltreEsInizUltra As DataColumn
        
        Private dcRimFinArt93c5 As DataColumn
        
        Private dcAltreRimFinUltra As DataColumn
        
        Private dcRicAggioFisso As DataColumn
        
        Private dcEsIniAggFisso As DataColumn
        
        Private dcRimFinAggFisso As DataColumn
        
        Private dcCostiAggFisso As DataColumn
        
        Private dcCostiMatPrime As DataColumn
        
        Private dcAltriCompPosImp As DataColumn
        
        Private dcCostiProdServ As DataColumn
        
        Private dcAltroSpAcqServ As DataColumn
        
        Private dcAltriCostiServ As DataColumn
        
        Private dcLeasingBeniMob As DataColumn
        
        Private dcGodBMobNoFin As DataColumn
        
        Private dcLeaOltreDurata As DataColumn
        
        Private dcAltriCostiGodBeni As DataColumn
        
        Private dcAltreSpProfEst As DataColumn
        
        Private dcAltreSpCoCoCo As DataColumn
        
        Private dcAltreSpP_Terzi As DataColumn
        
        Private dcAltreSpLavDip As DataColumn
        
        Private dcSpBeni516Euro As DataColumn
        
        Private dcAmmBeniStrum As DataColumn
        
        Private dcAltreQuoteAmm As DataColumn
        
        Private dcAccantonamenti As DataColumn
        
        Private dcAbRivisteGiornali As DataColumn
        
        Private dcAltriOneriGest As DataColumn
        
        Private dcAssSoloLavoro As DataColumn
        
        Private dcAltriCompNeg As DataColumn
        
        Private dcAltroGestFin As DataColumn
        
        Private dcAltriIntOneriFin As DataColumn
        
        Private dcBeniLocNoFin As DataColumn
        
        Private dcBeniLocFin As DataColumn
        
        Private dcAltriBeniStrum As DataColumn
        
        Private dcContrAmmSoci As DataColumn
        
        Private dcCanoniB_Strum As DataColumn
        
        Private dcRicavi As DataColumn
        
        Private dcAltriProv As DataColumn
        
        Private dcAltriProvPosTot As DataColumn
        
        Private dcEsIniOpere As DataColumn
        
        Private dcRimFinOpere As DataColumn
        
        Private dcEsIniMerci_Tot As DataColumn
        
        Private dcRimFinMerci_Tot As DataColumn
        
        Private dcSpeAcqServiziCalc As DataColumn
        
        Private dcEsIniMerci_Min As DataColumn
        
        Private dcRimFinMerci_Min As DataColumn
        
        Private dcAltriCostiServCalc As DataColumn
        
        Private dcCostoGodi As DataColumn
        
        Private dcSpeseLavDip As DataColumn
        
        Private dcQuoAmmSpe As DataColumn
        
        Private dcAccantonamenti_Tot As DataColumn
        
        Private dcAccantonamenti_Ind As DataColumn
        
        Private dcOneriDiversi As DataColumn
        
        Private dcGestioneFinCalc As DataColumn
        
        Private dcInteressiFinCalc As DataColumn
        
        Private dcValBeniStr As DataColumn
        
        Private dcQuadratura As DataColumn
        
        Private dcReddito As DataColumn
        
        Private dcTerFabbImpo As DataColumn
        
        Private dcTerFabbImpo_Flag As DataColumn
        
        Private dcPerdCreditiDed As DataColumn
        
        Private dcPerdCredDed_Flag As DataColumn
        
        Private dcAltriCompPosDaRed As DataColumn
        
        Private dcAltriCompNegDaRed As DataColumn
        
        Private dcErogLibDaContab As DataColumn
        
        Private dcErogLibInded As DataColumn
        
        Private dcErogLibDed As DataColumn
        
        Private dcIntPass_Ind_Flag As DataColumn
        
        Private dcEsIniBeniDistrutti As DataColumn
        
        Private dcBeniDistrAggio As DataColumn
        
        Private dcMaggiorazioni As DataColumn
        
        Private dcTrasferimenti As DataColumn
        
        Private dcMinusvalenzeF23 As DataColumn
        
        Private dcAccTFRFondi As DataColumn
        
        Private dcEsenteIva As DataColumn
        
        Private dcVolAff As DataColumn
        
        Private dcAltreOp As DataColumn
        
        Private dcIva As DataColumn
        
        Private dcIvaDiCuiAnniPrec As DataColumn
        
        Private dcIvaDiCuiAnnoCorr As DataColumn
        
        Private dcIvaIntrattenimento As DataColumn
        
        Private dcAltraIva As DataColumn
        
        Private dcF32_StudiB As DataColumn
        
        Private dcF35_StudiC As DataColumn
        
        Private dcSplitPayment As DataColumn
        
        Private dcIntCanoniImm_Tot As DataColumn
        
        Private dcIntCanoniMat_Tot As DataColumn
        
        Private dcIntCanoniImm_Ded As DataColumn
        
        Private dcIntCanoniMat_Ded As DataColumn
        
        Private dcTotCompPosNeg As DataColumn
        
        ''' <summary>
        ''' The three Sys_ columns are the last ones InitVars looks up; the same Sys_ fields also
        ''' appear on IMP_088 rows.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        
        Private dcSys_Identity As DataColumn
        
        Private dcSys_NumDic As DataColumn
        
        ''' <summary>
        ''' Creates the IMP_280 table. InitClass runs first, then the yearly database name, year,
        ''' schema, update order and program namespace are set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New()
            ' The table name passed here is what the dataset and relations use to find this table.
            MyBase.New("IMP_280")
            Me.InitClass
            ' NomeDatabase and YearForDbUnico name the same year. If one is changed, the other
            ' must be changed too, and so must the copies in the other constructor.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            ' The other constructor sets this to the same value, and the two must stay equal.
            Me.OrdineAggiornamento = 7
            Me.ProgramNs = "obbedor"
        End Sub
        
        ''' <summary>
        ''' Takes only the name of the given table. It does not call InitClass or copy any columns
        ''' or rows from that table. Columns must already exist, or be added, before InitVars is
        ''' useful.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' These settings repeat the parameterless constructor. Both paths must set the same
            ' five values so that a table built either way is treated alike.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 7
            Me.ProgramNs = "obbedor"
        End Sub
        
        ''' <summary>
        ''' Links each cached field to the column with the same name in the Columns collection. A
        ''' name not found there leaves bridator field Nothing without any error. The mistake then
        ''' surfaces only when that column is first used through the typed API.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' The name lookups ignore case unless two columns differ only by case. Renaming a
            ' column therefore needs the matching text updated here.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcForzaDati = MyBase.Columns("ForzaDati")
            Me.dcPlusv_Rateizz = MyBase.Columns("Plusv_Rateizz")
            Me.dcPlusv_NoRateizz = MyBase.Columns("Plusv_NoRateizz")
            Me.dcComp95c5_Es = MyBase.Columns("Comp95c5_Es")
            Me.dcComp95c5NoSoc_Es = MyBase.Columns("Comp95c5NoSoc_Es")
            Me.dcSpeseMan = MyBase.Columns("SpeseMan")
            Me.dcSpeseMan_Es = MyBase.Columns("SpeseMan_Es")
            Me.dcComp95c5Prof_Es = MyBase.Columns("Comp95c5Prof_Es")
            Me.dcComp95c5NoSocCo_Es = MyBase.Columns("Comp95c5NoSocCo_Es")
            Me.dcSpeTrasf = MyBase.Columns("SpeTrasf")
            Me.dcImpIndirEsCorr = MyBase.Columns("ImpIndirEsCorr")
            Me.dcIMU_IRAP_Ded = MyBase.Columns("IMU_IRAP_Ded")
            Me.dcDedAuto = MyBase.Columns("DedAuto")
            Me.dcCostiEsCorr = MyBase.Columns("CostiEsCorr")
            Me.dcDivInded = MyBase.Columns("DivInded")
            Me.dcDivBlackList_Ind = MyBase.Columns("DivBlackList_Ind")
            Me.dcInd_RicAltro = MyBase.Columns("Ind_RicAltro")
            Me.dcInd_RicRemTit = MyBase.Columns("Ind_RicRemTit")
            Me.dcIntPass_Ind = MyBase.Columns("IntPass_Ind")
            Me.dcSpRappr = MyBase.Columns("SpRappr")
            Me.dcRicaviLettF = MyBase.Columns("RicaviLettF")
            Me.dcAltriProvRic = MyBase.Columns("AltriProvRic")
            Me.dcIncrLavInt = MyBase.Columns("IncrLavInt")
            Me.dcEsistArt93c5 = MyBase.Columns("EsistArt93c5")
            Me.dcAltreEsInizUltra = MyBase.Columns("AltreEsInizUltra")
            Me.dcRimFinArt93c5 = MyBase.Columns("RimFinArt93c5")
            Me.dcAltreRimFinUltra = MyBase.Columns("AltreRimFinUltra")
            Me.dcRicAggioFisso = MyBase.Columns("RicAggioFisso")
            Me.dcEsIniAggFisso = MyBase.Columns("EsIniAggFisso")
            Me.dcRimFinAggFisso = MyBase.Columns("RimFinAggFisso")
            Me.dcCostiAggFisso = MyBase.Columns("CostiAggFisso")
            Me.dcCostiMatPrime = MyBase.Columns("CostiMatPrime")
            Me.dcAltriCompPosImp = MyBase.Columns("AltriCompPosImp")
            Me.dcCostiProdServ = MyBase.Columns("CostiProdServ")
            Me.dcAltroSpAcqServ = MyBase.Columns("AltroSpAcqServ")
            Me.dcAltriCostiServ = MyBase.Columns("AltriCostiServ")
            Me.dcLeasingBeniMob = MyBase.Columns("LeasingBeniMob")
            Me.dcGodBMobNoFin = MyBase.Columns("GodBMobNoFin")
            Me.dcLeaOltreDurata = MyBase.Columns("LeaOltreDurata")
            Me.dcAltriCostiGodBeni = MyBase.Columns("AltriCostiGodBeni")
            Me.dcAltreSpProfEst = MyBase.Columns("AltreSpProfEst")
            Me.dcAltreSpCoCoCo = MyBase.Columns("AltreSpCoCoCo")
            Me.dcAltreSpP_Terzi = MyBase.Columns("AltreSpP_Terzi")
            Me.dcAltreSpLavDip = MyBase.Columns("AltreSpLavDip")
            Me.dcSpBeni516Euro = MyBase.Columns("SpBeni516Euro")
            Me.dcAmmBeniStrum = MyBase.Columns("AmmBeniStrum")
            Me.dcAltreQuoteAmm = MyBase.Columns("AltreQuoteAmm")
            Me.dcAccantonamenti = MyBase.Columns("Accantonamenti")
            Me.dcAbRivisteGiornali = MyBase.Columns("AbRivisteGiornali")
            Me.dcAltriOneriGest = MyBase.Columns("AltriOneriGest")
            Me.dcAssSoloLavoro = MyBase.Columns("AssSoloLavoro")
            Me.dcAltriCompNeg = MyBase.Columns("AltriCompNeg")
            Me.dcAltroGestFin = MyBase.Columns("AltroGestFin")
            Me.dcAltriIntOneriFin = MyBase.Columns("AltriIntOneriFin")
            Me.dcBeniLocNoFin = MyBase.Columns("BeniLocNoFin")
            Me.dcBeniLocFin = MyBase.Columns("BeniLocFin")
            Me.dcAltriBeniStrum = MyBase.Columns("AltriBeniStrum")
            Me.dcContrAmmSoci = MyBase.Columns("ContrAmmSoci")
            Me.dcCanoniB_Strum = MyBase.Columns("CanoniB_Strum")
            Me.dcRicavi = MyBase.Columns("Ricavi")
            Me.dcAltriProv = MyBase.Columns("AltriProv")
            Me.dcAltriProvPosTot = MyBase.Columns("AltriProvPosTot")
            Me.dcEsIniOpere = MyBase.Columns("EsIniOpere")
            Me.dcRimFinOpere = MyBase.Columns("RimFinOpere")
            Me.dcEsIniMerci_Tot = MyBase.Columns("EsIniMerci_Tot")
            Me.dcRimFinMerci_Tot = MyBase.Columns("RimFinMerci_Tot")
            Me.dcSpeAcqServiziCalc = MyBase.Columns("SpeAcqServiziCalc")
            Me.dcEsIniMerci_Min = MyBase.Columns("EsIniMerci_Min")
            Me.dcRimFinMerci_Min = MyBase.Columns("RimFinMerci_Min")
            Me.dcAltriCostiServCalc = MyBase.Columns("AltriCostiServCalc")
            Me.dcCostoGodi = MyBase.Columns("CostoGodi")
            Me.dcSpeseLavDip = MyBase.Columns("SpeseLavDip")
            Me.dcQuoAmmSpe = MyBase.Columns("QuoAmmSpe")
            Me.dcAccantonamenti_Tot = MyBase.Columns("Accantonamenti_Tot")
            Me.dcAccantonamenti_Ind = MyBase.Columns("Accantonamenti_Ind")
            Me.dcOneriDiversi = MyBase.Columns("OneriDiversi")
            Me.dcGestioneFinCalc = MyBase.Columns("GestioneFinCalc")
            Me.dcInteressiFinCalc = MyBase.Columns("InteressiFinCalc")
            Me.dcValBeniStr = MyBase.Columns("ValBeniStr")
            Me.dcQuadratura = MyBase.Columns("Quadratura")
            Me.dcReddito = MyBase.Columns("Reddito")
            Me.dcTerFabbImpo = MyBase.Columns("TerFabbImpo")
            Me.dcTerFabbImpo_Flag = MyBase.Columns("TerFabbImpo_Flag")
            Me.dcPerdCreditiDed = MyBase.Columns("PerdCreditiDed")
            Me.dcPerdCredDed_Flag = MyBase.Columns("PerdCredDed_Flag")
            Me.dcAltriCompPosDaRed = MyBase.Columns("AltriCompPosDaRed")
            Me.dcAltriCompNegDaRed = MyBase.Columns("AltriCompNegDaRed")
            Me.dcErogLibDaContab = MyBase.Columns("ErogLibDaContab")
            Me.dcErogLibInded = MyBase.Columns("ErogLibInded")
            Me.dcErogLibDed = MyBase.Columns("ErogLibDed")
            Me.dcIntPass_Ind_Flag = MyBase.Columns("IntPass_Ind_Flag")
            Me.dcEsIniBeniDistrutti = MyBase.Columns("EsIniBeniDistrutti")
            Me.dcBeniDistrAggio = MyBase.Columns("BeniDistrAggio")
            Me.dcMaggiorazioni = MyBase.Columns("Maggiorazioni")
            Me.dcTrasferimenti = MyBase.Columns("Trasferimenti")
            Me.dcMinusvalenzeF23 = MyBase.Columns("MinusvalenzeF23")
            Me.dcAccTFRFondi = MyBase.Columns("AccTFRFondi")
            Me.dcEsenteIva = MyBase.Columns("EsenteIva")
            Me.dcVolAff = MyBase.Columns("VolAff")
            Me.dcAltreOp = MyBase.Columns("AltreOp")
            Me.dcIva = MyBase.Columns("Iva")
            ' IvaDiCuiAnniPrec and IvaDiCuiAnnoCorr are looked up independently from Iva. Nothing
            ' here links them to that total.
            Me.dcIvaDiCuiAnniPrec = MyBase.Columns("IvaDiCuiAnniPrec")
            Me.dcIvaDiCuiAnnoCorr = MyBase.Columns("IvaDiCuiAnnoCorr")
            Me.dcIvaIntrattenimento = MyBase.Columns("IvaIntrattenimento")
            Me.dcAltraIva = MyBase.Columns("AltraIva")
            Me.dcF32_StudiB = MyBase.Columns("F32_StudiB")
            Me.dcF35_StudiC = MyBase.Columns("F35_StudiC")
            Me.dcSplitPayment = MyBase.Columns("SplitPayment")
            Me.dcIntCanoniImm_Tot = MyBase.Columns("IntCanoniImm_Tot")
            Me.dcIntCanoniMat_Tot = MyBase.Columns("IntCanoniMat_Tot")
            Me.dcIntCanoniImm_Ded = MyBase.Columns("IntCanoniImm_Ded")
            Me.dcIntCanoniMat_Ded = MyBase.Columns("IntCanoniMat_Ded")
            Me.dcTotCompPosNeg = MyBase.Columns("TotCompPosNeg")
            ' The Sys_ columns are looked up last, like the other columns. The order of these
            ' lookups has no effect, since each is by name.
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
    End Class
    
End Class
