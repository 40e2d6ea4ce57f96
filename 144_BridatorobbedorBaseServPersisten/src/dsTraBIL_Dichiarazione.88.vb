Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    <DebuggerStepThrough()> _
    Partial Public Class _BIL_008DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each field below holds one DataColumn of the BIL_008 table. This class is marked
        ''' DebuggerStepThrough, so the debugger steps over bridator members instead of stopping inside
        ''' them. To debug a column, put a breakpoint in the calling code.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDataVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcA2 As DataColumn
        Private dcA3 As DataColumn
        Private dcA4 As DataColumn
        Private dcA5 As DataColumn
        Private dcA52 As DataColumn
        Private dcA51 As DataColumn
        Private dcDiffArroPos As DataColumn
        Private dcA51Altro As DataColumn
        Private dcA As DataColumn
        Private dcB6a As DataColumn
        Private dcB6b As DataColumn
        Private dcB8Canoni As DataColumn
        Private dcB8Godimento As DataColumn
        Private dcB9 As DataColumn
        Private dcB10 As DataColumn
        Private dcB11a As DataColumn
        Private dcB11b As DataColumn
        Private dcDiff As DataColumn
        Private dcDiffArroNeg As DataColumn
        Private dcB141 As DataColumn
        Private dcC151 As DataColumn
        Private dcC152 As DataColumn
        Private dcC153 As DataColumn
        Private dcC154 As DataColumn
        Private dcC155 As DataColumn
        Private dcC15 As DataColumn
        Private dcC16a1 As DataColumn
        Private dcC16a2 As DataColumn
        Private dcC16a3 As DataColumn
        Private dcC16a4 As DataColumn
        Private dcC16a5 As DataColumn
        Private dcC16a As DataColumn
        Private dcC16b As DataColumn
        Private dcC16c As DataColumn
        Private dcC16d1 As DataColumn
        Private dcC16d2 As DataColumn
        Private dcC16d3 As DataColumn
        Private dcC16d4 As DataColumn
        Private dcC16d5 As DataColumn
        Private dcC16d As DataColumn
        Private dcC16 As DataColumn
        Private dcC171 As DataColumn
        Private dcC172 As DataColumn
        Private dcC173 As DataColumn
        Private dcC174 As DataColumn
        Private dcC175 As DataColumn
        Private dcC17 As DataColumn
        Private dcC17Bis As DataColumn
        Private dcC17BisUtili As DataColumn
        Private dcC17BisPerdite As DataColumn
        Private dcC As DataColumn
        Private dcD18a As DataColumn
        Private dcD18b As DataColumn
        Private dcD18c As DataColumn
        Private dcD18d As DataColumn
        Private dcD18 As DataColumn
        Private dcD19a As DataColumn
        Private dcD19b As DataColumn
        Private dcD19c As DataColumn
        Private dcD19d As DataColumn
        Private dcD19 As DataColumn
        Private dcD As DataColumn
        Private dcRisImp As DataColumn
        Private dcE201 As DataColumn
        Private dcE202 As DataColumn
        Private dcE203 As DataColumn
        Private dcE204 As DataColumn
        Private dcE20 As DataColumn
        Private dcE23 As DataColumn
        Private dcFILLER07 As DataColumn
        Private dcE201RipDa As DataColumn
        Private dcE202RipDa As DataColumn
        Private dcE203RipDa As DataColumn
        Private dcE204RipDa As DataColumn
        Private dcVariaRima As DataColumn
        Private dcTratFine As DataColumn
        Private dcAmmImmobili As DataColumn
        Private dcTitIscriImmo As DataColumn
        Private dcUtiPerdTerzi As DataColumn
        Private dcUtiPerdGruppo As DataColumn
        Private dcFILLER01 As DataColumn
        Private dcFILLER02 As DataColumn
        Private dcFILLER03 As DataColumn
        Private dcFILLER04 As DataColumn
        Private dcIntroContoEcon As DataColumn
        Private dcIntroValProd As DataColumn
        Private dcIntroRicVenPrest As DataColumn
        Private dcQ_A1VenPrest As DataColumn
        Private dcCommRicVenPrest As DataColumn
        Private dcIntroRicVenPrestGeo As DataColumn
        Private dcQ_A1AreaGeo As DataColumn
        Private dcCommRicVenPrestGeo As DataColumn
        Private dcCommValProd As DataColumn
        Private dcA1 As DataColumn
        Private dcCommCostiProd As DataColumn
        Private dcIncTabCommCosti As DataColumn
        Private dcB6 As DataColumn
        Private dcB6Var As DataColumn
        Private dcB7 As DataColumn
        Private dcB7Var As DataColumn
        Private dcB8 As DataColumn
        Private dcB8Var As DataColumn
        Private dcB9a As DataColumn
        Private dcB9aVar As DataColumn
        Private dcB9b As DataColumn
        Private dcB9bVar As DataColumn
        Private dcB9c As DataColumn
        Private dcB9cVar As DataColumn
        Private dcB9d As DataColumn
        Private dcB9dVar As DataColumn
        Private dcB9e As DataColumn
        Private dcB9eVar As DataColumn
        Private dcB10a As DataColumn
        Private dcB10aVar As DataColumn
        Private dcB10b As DataColumn
        Private dcB10bVar As DataColumn
        Private dcB10c As DataColumn
        Private dcB10cVar As DataColumn
        Private dcB10d As DataColumn
        Private dcB10dVar As DataColumn
        Private dcB11 As DataColumn
        Private dcB11Var As DataColumn
        Private dcB12 As DataColumn
        Private dcB12Var As DataColumn
        Private dcB13 As DataColumn
        Private dcB13Var As DataColumn
        Private dcB14 As DataColumn
        Private dcB14Var As DataColumn
        Private dcB As DataColumn
        Private dcBVar As DataColumn
        Private dcIntroProvOneriFin As DataColumn
        Private dcIntroProvPartecip As DataColumn
        Private dcAlContr As DataColumn
        Private dcAlColl As DataColumn
        Private dcAlControllanti As DataColumn
        Private dcAlControllo As DataColumn
        Private dcAlAltri As DataColumn
        Private dcAlTot As DataColumn
        Private dcCommProvPartecip As DataColumn
        Private dcIntroAltriOneriFin As DataColumn
        Private dcPreObb As DataColumn
        Private dcDebBanche As DataColumn
        Private dcAltri As DataColumn
        Private dcTotOnFin As DataColumn
        Private dcCommAltriOneriFin As DataColumn
        Private dcCommProvOneriFin As DataColumn
        Private dcIncTabCommProv As DataColumn
        Private dcIncTabCommOneri As DataColumn
        Private dcProvTot As DataColumn
        Private dcQ_C16d As DataColumn
        Private dcOneriTot As DataColumn
        Private dcQ_C17 As DataColumn
        Private dcCommRettificheFin As DataColumn
        Private dcIntroRicaviEcc As DataColumn
        Private dcTotRicaviEcc As DataColumn
        Private dcCommRicaviEcc As DataColumn
        Private dcIntroCostiEcc As DataColumn
        Private dcTotCostiEcc As DataColumn
        Private dcCommCostiEcc As DataColumn
        Private dcIntroImposte As DataColumn
        Private dcDaImposte As DataColumn
        Private dcTotDiffTempDed As DataColumn
        Private dcTotDiffTempDed_IR As DataColumn
        Private dcTotDiffTempImp As DataColumn
        Private dcTotDiffTempImp_IR As DataColumn
        Private dcTotDiffTempNette As DataColumn
        Private dcTotDiffTempNette_IR As DataColumn
        Private dcFdImpCorrDiffAnt As DataColumn
        Private dcFdImpCorrDiffAnt_IR As DataColumn
        Private dcImpDiffAnt As DataColumn
        Private dcImpDiffAnt_IR As DataColumn
        Private dcIncRiconciliazione As DataColumn
        Private dcCalcRiconciliazione As DataColumn
        Private dcRisPrimaImpIres As DataColumn
        Private dcOnFiscIres As DataColumn
        Private dcDiffAumIres As DataColumn
        Private dcDiffDimIres As DataColumn
        Private dcRisImpDiffIres As DataColumn
        Private dcImpIres As DataColumn
        Private dcSalIrap As DataColumn
        Private dcAliqIrap As DataColumn
        Private dcOnFiscIrap As DataColumn
        Private dcDiffAumIrap As DataColumn
        Private dcDiffDimIrap As DataColumn
        Private dcSalIrapDiff As DataColumn
        Private dcImpIrap As DataColumn
        Private dcImpIncrIres As DataColumn
        Private dcImpUtIres As DataColumn
        Private dcImpEscluseIres As DataColumn
        Private dcTotImpIres As DataColumn
        Private dcImpIncrIrap As DataColumn
        Private dcImpUtIrap As DataColumn
        Private dcImpEscluseIrap As DataColumn
        Private dcTotImpIrap As DataColumn
        Private dcDedIncrIres As DataColumn
        Private dcDedUtIres As DataColumn
        Private dcDedEscluseIres As DataColumn
        Private dcTotDedIres As DataColumn
        Private dcDedIncrIrap As DataColumn
        Private dcDedUtIrap As DataColumn
        Private dcDedEscluseIrap As DataColumn
        Private dcTotDedIrap As DataColumn
        Private dcTotIres As DataColumn
        Private dcTotIrap As DataColumn
        Private dcUtPerdEsPrecIres As DataColumn
        Private dcAltreVarIres As DataColumn
        Private dcAltreDedIrap As DataColumn
        Private dcTotImpFiscIres As DataColumn
        Private dcTotImpFiscIrap As DataColumn
        Private dcTotImpReddIres As DataColumn
        Private dcTotImpReddIrap As DataColumn
        Private dcAliqIresCorr As DataColumn
        Private dcAliqDiffPermCorr As DataColumn
        Private dcAliqDiffTempImpCorr As DataColumn
        Private dcAliqDiffTempDedCorr As DataColumn
        Private dcAliqUtiPerdCorr As DataColumn
        Private dcAliqAbbattiCorr As DataColumn
        Private dcAliqEffIresCorr As DataColumn
        Private dcAliqIresPrec As DataColumn
        Private dcCalcAliqIresPrec As DataColumn
        Private dcAliqDiffPermPrec As DataColumn
        Private dcFlagAliqDiffPermPrec As DataColumn
        Private dcAliqDiffTempImpPrec As DataColumn
        Private dcFlagAliqDiffTempImpP As DataColumn
        Private dcAliqDiffTempDedPrec As DataColumn
        Private dcFlagAliqDiffTempDedP As DataColumn
        Private dcFlagAliqUtiPerdPrec As DataColumn
        Private dcAliqUtiPerdPrec As DataColumn
        Private dcFlagAliqAbbattiPrec As DataColumn
        Private dcAliqAbbattiPrec As DataColumn
        Private dcFlagAliqEffIresPrec As DataColumn
        Private dcAliqEffIresPrec As DataColumn
        Private dcCommImposte As DataColumn
        Private dcDaImpostePerd As DataColumn
        Private dcCheckAnnoPrec As DataColumn
        Private dcPFCorAmmEs As DataColumn
        Private dcPFCorAmmPre As DataColumn
        Private dcPFCorTotPerFisc As DataColumn
        Private dcPFCorAmmNuovo As DataColumn
        Private dcPFCorPerNuovo As DataColumn
        Private dcPFCorImpNuovo As DataColumn
        Private dcCommCE As DataColumn
        Private dcEscludiAGeo As DataColumn
        Private dcEscludiProv As DataColumn
        Private dcEscludiAltriProv As DataColumn
        Private dcEscludiIntOn As DataColumn
        Private dcEscludiInt As DataColumn
        Private dcBloccaRicCat As DataColumn
        Private dcBloccaRicCat2 As DataColumn
        Private dcBloccaRicCat3 As DataColumn
        Private dcAttTesoreria_R As DataColumn
        Private dcAttTesoreria_S As DataColumn
        Private dcCalcDiffDed As DataColumn
        Private dcCalcDiffImp As DataColumn
        Private dcCalcImpCorrIRAP As DataColumn
        Private dcIncRiepCorrDiffAnt As DataColumn
        Private dcE20_P As DataColumn
        Private dcE20_C As DataColumn
        Private dcCorrenti_P As DataColumn
        Private dcCorrenti_C As DataColumn
        Private dcIRES_P As DataColumn
        Private dcIRES_C As DataColumn
        Private dcIRAP_P As DataColumn
        Private dcIRAP_C As DataColumn
        Private dcImpSost_P As DataColumn
        Private dcImpSost_C As DataColumn
        Private dcOneriTraspCons_P As DataColumn
        Private dcOneriTraspCons_C As DataColumn
        Private dcProvTraspCons_P As DataColumn
        Private dcProvTraspCons_C As DataColumn
        Private dcImpEsPrec_P As DataColumn
        Private dcImpEsPrec_C As DataColumn
        Private dcImpDiffAnt_P As DataColumn
        Private dcImpDiffAnt_C As DataColumn
        Private dcDiffAntIRES_P As DataColumn
        Private dcDiffAntIRES_C As DataColumn
        Private dcAccDiffIRES_P As DataColumn
        Private dcAccDiffIRES_C As DataColumn
        Private dcRivDiffIRES_P As DataColumn
        Private dcRivDiffIRES_C As DataColumn
        Private dcEccDiffIRES_P As DataColumn
        Private dcEccDiffIRES_C As DataColumn
        Private dcEccRivDiffIRES_P As DataColumn
        Private dcEccRivDiffIRES_C As DataColumn
        Private dcDiffIRESPrec_P As DataColumn
        Private dcDiffIRESPrec_C As DataColumn
        Private dcAccAntIRES_P As DataColumn
        Private dcAccAntIRES_C As DataColumn
        Private dcRivAntIRES_P As DataColumn
        Private dcRivAntIRES_C As DataColumn
        Private dcEccAntIRES_P As DataColumn
        Private dcEccAntIRES_C As DataColumn
        Private dcEccRivAntIRES_P As DataColumn
        Private dcEccRivAntIRES_C As DataColumn
        Private dcAntIRESPrec_P As DataColumn
        Private dcAntIRESPrec_C As DataColumn
        Private dcDiffAntIRAP_P As DataColumn
        Private dcDiffAntIRAP_C As DataColumn
        Private dcAccDiffIRAP_P As DataColumn
        Private dcAccDiffIRAP_C As DataColumn
        Private dcRivDiffIRAP_P As DataColumn
        Private dcRivDiffIRAP_C As DataColumn
        Private dcEccDiffIRAP_P As DataColumn
        Private dcEccDiffIRAP_C As DataColumn
        Private dcEccRivDiffIRAP_P As DataColumn
        Private dcEccRivDiffIRAP_C As DataColumn
        Private dcDiffIRAPPrec_P As DataColumn
        Private dcDiffIRAPPrec_C As DataColumn
        Private dcAccAntIRAP_P As DataColumn
        Private dcAccAntIRAP_C As DataColumn
        Private dcRivAntIRAP_P As DataColumn
        Private dcRivAntIRAP_C As DataColumn
        Private dcEccAntIRAP_P As DataColumn
        Private dcEccAntIRAP_C As DataColumn
        Private dcEccRivAntIRAP_P As DataColumn
        Private dcEccRivAntIRAP_C As DataColumn
        Private dcAntIRAPPrec_P As DataColumn
        Private dcAntIRAPPrec_C As DataColumn
        Private dcE203Diff As DataColumn
        Private dcE203Ant As DataColumn
        Private dcIncTabCommValore As DataColumn
        Private dcA1Var As DataColumn
        Private dcA2Var As DataColumn
        Private dcA3Var As DataColumn
        Private dcA4Var As DataColumn
        Private dcA5Var As DataColumn
        Private dcAVar As DataColumn
        Private dcIncludiDettA1 As DataColumn
        Private dcIncludiDettA5 As DataColumn
        Private dcTotDettA1 As DataColumn
        Private dcQ_TotDettA1 As DataColumn
        Private dcTotDettA5 As DataColumn
        Private dcQ_TotDettA5 As DataColumn
        Private dcIncludiDettB6 As DataColumn
        Private dcTotDettB6 As DataColumn
        Private dcQ_TotDettB6 As DataColumn
        Private dcIncludiDettB7 As DataColumn
        Private dcTotDettB7 As DataColumn
        Private dcQ_TotDettB7 As DataColumn
        Private dcIncludiDettB8 As DataColumn
        Private dcTotDettB8 As DataColumn
        Private dcQ_TotDettB8 As DataColumn
        Private dcIncludiDettB9 As DataColumn
        Private dcTotDettB9 As DataColumn
        Private dcQ_TotDettB9 As DataColumn
        Private dcIncludiDettB10 As DataColumn
        Private dcTotDettB10 As DataColumn
        Private dcQ_TotDettB10 As DataColumn
        Private dcIncludiDettB14 As DataColumn
        Private dcTotDettB14 As DataColumn
        Private dcQ_TotDettB14 As DataColumn
        Private dcBloccaN54 As DataColumn
        Private dcBloccaN55 As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
        Private dcIncDebCredTrib As DataColumn
        Private dcAccIres As DataColumn
        Private dcEccPregIres As DataColumn
        Private dcRitenuteIres As DataColumn
        Private dcAltriCredImpIres As DataColumn
        Private dcAccIrap As DataColumn
        Private dcEccPregIrap As DataColumn
        Private dcAltriCredImpIrap As DataColumn
        Private dcIresCorrente As DataColumn
        Private dcIrapCorrente As DataColumn
        Private dcImpSost As DataColumn
        Private dcTotCanoniLeasing As DataColumn
        Private dcEditCampiTribComp As DataColumn
        Private dcEditCampiImpDiff As DataColumn
        Private dcEditCampiPerdFisc As DataColumn
        Private dcProvenienzaTribComp As DataColumn
        Private dcBlocca205 As DataColumn
        Private dcBlocca206 As DataColumn
        Private dcBlocca207 As DataColumn
        Private dcBlocca208 As DataColumn
        Private dcBlocca209 As DataColumn
        Private dcBlocca210 As DataColumn
        Private dcBlocca203 As DataColumn
        Private dcBlocca204 As DataColumn
        Private dcBlocca191 As DataColumn
        Private dcBlocca192 As DataColumn
        Private dcBlocca193 As DataColumn

        ''' <summary>
        ''' Builds the table under the fixed name BIL_008 and then applies the storage settings
        ''' shared with the other constructor.
        ''' </summary>
        Friend Sub New()
            ' The name is a literal here, but the other constructor takes bridator name from the table
            ' it is given. The two constructors can therefore produce tables with different names.
            MyBase.New("BIL_008")
            ' InitClass runs before NomeDatabase, YearForDbUnico, Schema, OrdineAggiornamento and
            ' ProgramNs are assigned below. Any code it runs sees the values the base constructor
            ' left, not these. Move this call after the assignments only if InitClass needs them.
            InitClass()
            ' The same five settings are repeated in the other constructor with the same values. A
            ' change to any of them must be made in both places, or tables built by the two routes
            ' will be stored differently.
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            ' The value is a plain integer passed to the base class, with bridator meaning left to
            ' DataTableBase. Both constructors must keep the same value.
            MyBase.OrdineAggiornamento = 3
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' The table argument must not be Nothing, because bridator TableName is read before anything
        ''' else and would throw a NullReferenceException. From the given table this constructor
        ''' copies only bridator name. It does not call InitClass, so the column setup done by the
        ''' parameterless constructor does not happen on this path.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            ' The name comes from the argument, so a table created this way is called BIL_008 only
            ' when the source table is.
            MyBase.New(table.TableName)
            ' These settings repeat the parameterless constructor's. They are fixed values, not
            ' taken from the source table, so a table passed in with other storage settings still
            ' gets these.
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 3
            MyBase.ProgramNs = "obbedor"
        End Sub

    End Class

End Class
