Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_008DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

#Region " Column accessor "

        ''' <summary>
        ''' Visual Basic identifiers ignore case, so a new accessor named FlagColumn would clash
        ''' with this one. FLAGColumn and FlagEditColumn return two separate columns.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                ' The stored DataColumn object itself is returned, not a copy. Changing bridator
                ' ColumnName, Expression, DefaultValue, ReadOnly or AllowDBNull through any
                ' accessor here changes the live table for every row.
                Return dcFLAG
            End Get
        End Property

        ''' <summary>
        ''' Each accessor is read-only, so callers can read and configure the column but cannot
        ''' replace it through the property.
        ''' </summary>
        Public ReadOnly Property DataVarColumn() As DataColumn
            Get
                ' A field that has not been assigned holds Nothing. Passing Nothing to the DataRow
                ' indexer throws ArgumentNullException instead of returning a value.
                Return dcDataVar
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

        ''' <summary>
        ''' Indexing a row with this object works only for rows of this same table instance. A table
        ''' made with Copy or Clone has bridator own DataColumn objects, so using this result on bridator rows
        ''' throws ArgumentException.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                ' The getter does no lookup by name, so calling it inside a loop over rows costs
                ' no string search, unlike Columns("...").
                Return dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        ''' <summary>
        ''' String lookups through Columns or the DataRow indexer use the column's ColumnName, which
        ''' need not match this property name. Taking the object from the accessor avoids depending
        ''' on that string.
        ''' </summary>
        Public ReadOnly Property A2Column() As DataColumn
            Get
                Return dcA2
            End Get
        End Property

        Public ReadOnly Property A3Column() As DataColumn
            Get
                Return dcA3
            End Get
        End Property

        Public ReadOnly Property A4Column() As DataColumn
            Get
                Return dcA4
            End Get
        End Property

        Public ReadOnly Property A5Column() As DataColumn
            Get
                Return dcA5
            End Get
        End Property

        Public ReadOnly Property A52Column() As DataColumn
            Get
                Return dcA52
            End Get
        End Property

        Public ReadOnly Property A51Column() As DataColumn
            Get
                Return dcA51
            End Get
        End Property

        Public ReadOnly Property DiffArroPosColumn() As DataColumn
            Get
                Return dcDiffArroPos
            End Get
        End Property

        Public ReadOnly Property A51AltroColumn() As DataColumn
            Get
                Return dcA51Altro
            End Get
        End Property

        ''' <summary>
        ''' The order of these declarations has no effect at run time. Column ordinals follow the
        ''' order in which columns are added to Columns, so moving a property does not move bridator
        ''' column.
        ''' </summary>
        Public ReadOnly Property AColumn() As DataColumn
            Get
                Return dcA
            End Get
        End Property

        Public ReadOnly Property B6aColumn() As DataColumn
            Get
                Return dcB6a
            End Get
        End Property

        Public ReadOnly Property B6bColumn() As DataColumn
            Get
                Return dcB6b
            End Get
        End Property

        Public ReadOnly Property B8CanoniColumn() As DataColumn
            Get
                Return dcB8Canoni
            End Get
        End Property

        Public ReadOnly Property B8GodimentoColumn() As DataColumn
            Get
                Return dcB8Godimento
            End Get
        End Property

        Public ReadOnly Property B9Column() As DataColumn
            Get
                Return dcB9
            End Get
        End Property

        Public ReadOnly Property B10Column() As DataColumn
            Get
                Return dcB10
            End Get
        End Property

        Public ReadOnly Property B11aColumn() As DataColumn
            Get
                Return dcB11a
            End Get
        End Property

        Public ReadOnly Property B11bColumn() As DataColumn
            Get
                Return dcB11b
            End Get
        End Property

        Public ReadOnly Property DiffColumn() As DataColumn
            Get
                Return dcDiff
            End Get
        End Property

        Public ReadOnly Property DiffArroNegColumn() As DataColumn
            Get
                Return dcDiffArroNeg
            End Get
        End Property

        Public ReadOnly Property B141Column() As DataColumn
            Get
                Return dcB141
            End Get
        End Property

        Public ReadOnly Property C151Column() As DataColumn
            Get
                Return dcC151
            End Get
        End Property

        Public ReadOnly Property C152Column() As DataColumn
            Get
                Return dcC152
            End Get
        End Property

        Public ReadOnly Property C153Column() As DataColumn
            Get
                Return dcC153
            End Get
        End Property

        Public ReadOnly Property C154Column() As DataColumn
            Get
                Return dcC154
            End Get
        End Property

        Public ReadOnly Property C155Column() As DataColumn
            Get
                Return dcC155
            End Get
        End Property

        Public ReadOnly Property C15Column() As DataColumn
            Get
                Return dcC15
            End Get
        End Property

        Public ReadOnly Property C16a1Column() As DataColumn
            Get
                Return dcC16a1
            End Get
        End Property

        Public ReadOnly Property C16a2Column() As DataColumn
            Get
                Return dcC16a2
            End Get
        End Property

        Public ReadOnly Property C16a3Column() As DataColumn
            Get
                Return dcC16a3
            End Get
        End Property

        Public ReadOnly Property C16a4Column() As DataColumn
            Get
                Return dcC16a4
            End Get
        End Property

        Public ReadOnly Property C16a5Column() As DataColumn
            Get
                Return dcC16a5
            End Get
        End Property

        Public ReadOnly Property C16aColumn() As DataColumn
            Get
                Return dcC16a
            End Get
        End Property

        Public ReadOnly Property C16bColumn() As DataColumn
            Get
                Return dcC16b
            End Get
        End Property

        Public ReadOnly Property C16cColumn() As DataColumn
            Get
                Return dcC16c
            End Get
        End Property

        Public ReadOnly Property C16d1Column() As DataColumn
            Get
                Return dcC16d1
            End Get
        End Property

        Public ReadOnly Property C16d2Column() As DataColumn
            Get
                Return dcC16d2
            End Get
        End Property

        Public ReadOnly Property C16d3Column() As DataColumn
            Get
                Return dcC16d3
            End Get
        End Property

        Public ReadOnly Property C16d4Column() As DataColumn
            Get
                Return dcC16d4
            End Get
        End Property

        Public ReadOnly Property C16d5Column() As DataColumn
            Get
                Return dcC16d5
            End Get
        End Property

        Public ReadOnly Property C16dColumn() As DataColumn
            Get
                Return dcC16d
            End Get
        End Property

        Public ReadOnly Property C16Column() As DataColumn
            Get
                Return dcC16
            End Get
        End Property

        Public ReadOnly Property C171Column() As DataColumn
            Get
                Return dcC171
            End Get
        End Property

        Public ReadOnly Property C172Column() As DataColumn
            Get
                Return dcC172
            End Get
        End Property

        Public ReadOnly Property C173Column() As DataColumn
            Get
                Return dcC173
            End Get
        End Property

        Public ReadOnly Property C174Column() As DataColumn
            Get
                Return dcC174
            End Get
        End Property

        Public ReadOnly Property C175Column() As DataColumn
            Get
                Return dcC175
            End Get
        End Property

        Public ReadOnly Property C17Column() As DataColumn
            Get
                Return dcC17
            End Get
        End Property

        Public ReadOnly Property C17BisColumn() As DataColumn
            Get
                Return dcC17Bis
            End Get
        End Property

        Public ReadOnly Property C17BisUtiliColumn() As DataColumn
            Get
                Return dcC17BisUtili
            End Get
        End Property

        Public ReadOnly Property C17BisPerditeColumn() As DataColumn
            Get
                Return dcC17BisPerdite
            End Get
        End Property

        Public ReadOnly Property CColumn() As DataColumn
            Get
                Return dcC
            End Get
        End Property

        Public ReadOnly Property D18aColumn() As DataColumn
            Get
                Return dcD18a
            End Get
        End Property

        Public ReadOnly Property D18bColumn() As DataColumn
            Get
                Return dcD18b
            End Get
        End Property

        Public ReadOnly Property D18cColumn() As DataColumn
            Get
                Return dcD18c
            End Get
        End Property

        Public ReadOnly Property D18dColumn() As DataColumn
            Get
                Return dcD18d
            End Get
        End Property

        Public ReadOnly Property D18Column() As DataColumn
            Get
                Return dcD18
            End Get
        End Property

        Public ReadOnly Property D19aColumn() As DataColumn
            Get
                Return dcD19a
            End Get
        End Property

        Public ReadOnly Property D19bColumn() As DataColumn
            Get
                Return dcD19b
            End Get
        End Property

        Public ReadOnly Property D19cColumn() As DataColumn
            Get
                Return dcD19c
            End Get
        End Property

        Public ReadOnly Property D19dColumn() As DataColumn
            Get
                Return dcD19d
            End Get
        End Property

        Public ReadOnly Property D19Column() As DataColumn
            Get
                Return dcD19
            End Get
        End Property

        Public ReadOnly Property DColumn() As DataColumn
            Get
                Return dcD
            End Get
        End Property

        Public ReadOnly Property RisImpColumn() As DataColumn
            Get
                Return dcRisImp
            End Get
        End Property

        Public ReadOnly Property E201Column() As DataColumn
            Get
                Return dcE201
            End Get
        End Property

        Public ReadOnly Property E202Column() As DataColumn
            Get
                Return dcE202
            End Get
        End Property

        Public ReadOnly Property E203Column() As DataColumn
            Get
                Return dcE203
            End Get
        End Property

        Public ReadOnly Property E204Column() As DataColumn
            Get
                Return dcE204
            End Get
        End Property

        Public ReadOnly Property E20Column() As DataColumn
            Get
                Return dcE20
            End Get
        End Property

        Public ReadOnly Property E23Column() As DataColumn
            Get
                Return dcE23
            End Get
        End Property

        Public ReadOnly Property FILLER07Column() As DataColumn
            Get
                Return dcFILLER07
            End Get
        End Property

        Public ReadOnly Property E201RipDaColumn() As DataColumn
            Get
                Return dcE201RipDa
            End Get
        End Property

        Public ReadOnly Property E202RipDaColumn() As DataColumn
            Get
                Return dcE202RipDa
            End Get
        End Property

        Public ReadOnly Property E203RipDaColumn() As DataColumn
            Get
                Return dcE203RipDa
            End Get
        End Property

        Public ReadOnly Property E204RipDaColumn() As DataColumn
            Get
                Return dcE204RipDa
            End Get
        End Property

        Public ReadOnly Property VariaRimaColumn() As DataColumn
            Get
                Return dcVariaRima
            End Get
        End Property

        Public ReadOnly Property TratFineColumn() As DataColumn
            Get
                Return dcTratFine
            End Get
        End Property

        Public ReadOnly Property AmmImmobiliColumn() As DataColumn
            Get
                Return dcAmmImmobili
            End Get
        End Property

        Public ReadOnly Property TitIscriImmoColumn() As DataColumn
            Get
                Return dcTitIscriImmo
            End Get
        End Property

        Public ReadOnly Property UtiPerdTerziColumn() As DataColumn
            Get
                Return dcUtiPerdTerzi
            End Get
        End Property

        Public ReadOnly Property UtiPerdGruppoColumn() As DataColumn
            Get
                Return dcUtiPerdGruppo
            End Get
        End Property

        Public ReadOnly Property FILLER01Column() As DataColumn
            Get
                Return dcFILLER01
            End Get
        End Property

        Public ReadOnly Property FILLER02Column() As DataColumn
            Get
                Return dcFILLER02
            End Get
        End Property

        Public ReadOnly Property FILLER03Column() As DataColumn
            Get
                Return dcFILLER03
            End Get
        End Property

        Public ReadOnly Property FILLER04Column() As DataColumn
            Get
                Return dcFILLER04
            End Get
        End Property

        Public ReadOnly Property IntroContoEconColumn() As DataColumn
            Get
                Return dcIntroContoEcon
            End Get
        End Property

        Public ReadOnly Property IntroValProdColumn() As DataColumn
            Get
                Return dcIntroValProd
            End Get
        End Property

        Public ReadOnly Property IntroRicVenPrestColumn() As DataColumn
            Get
                Return dcIntroRicVenPrest
            End Get
        End Property

        Public ReadOnly Property Q_A1VenPrestColumn() As DataColumn
            Get
                Return dcQ_A1VenPrest
            End Get
        End Property

        Public ReadOnly Property CommRicVenPrestColumn() As DataColumn
            Get
                Return dcCommRicVenPrest
            End Get
        End Property

        Public ReadOnly Property IntroRicVenPrestGeoColumn() As DataColumn
            Get
                Return dcIntroRicVenPrestGeo
            End Get
        End Property

        Public ReadOnly Property Q_A1AreaGeoColumn() As DataColumn
            Get
                Return dcQ_A1AreaGeo
            End Get
        End Property

        Public ReadOnly Property CommRicVenPrestGeoColumn() As DataColumn
            Get
                Return dcCommRicVenPrestGeo
            End Get
        End Property

        Public ReadOnly Property CommValProdColumn() As DataColumn
            Get
                Return dcCommValProd
            End Get
        End Property

        Public ReadOnly Property A1Column() As DataColumn
            Get
                Return dcA1
            End Get
        End Property

        Public ReadOnly Property CommCostiProdColumn() As DataColumn
            Get
                Return dcCommCostiProd
            End Get
        End Property

        Public ReadOnly Property IncTabCommCostiColumn() As DataColumn
            Get
                Return dcIncTabCommCosti
            End Get
        End Property

        Public ReadOnly Property B6Column() As DataColumn
            Get
                Return dcB6
            End Get
        End Property

        Public ReadOnly Property B6VarColumn() As DataColumn
            Get
                Return dcB6Var
            End Get
        End Property

        Public ReadOnly Property B7Column() As DataColumn
            Get
                Return dcB7
            End Get
        End Property

        Public ReadOnly Property B7VarColumn() As DataColumn
            Get
                Return dcB7Var
            End Get
        End Property

        Public ReadOnly Property B8Column() As DataColumn
            Get
                Return dcB8
            End Get
        End Property

        Public ReadOnly Property B8VarColumn() As DataColumn
            Get
                Return dcB8Var
            End Get
        End Property

        Public ReadOnly Property B9aColumn() As DataColumn
            Get
                Return dcB9a
            End Get
        End Property

        Public ReadOnly Property B9aVarColumn() As DataColumn
            Get
                Return dcB9aVar
            End Get
        End Property

        Public ReadOnly Property B9bColumn() As DataColumn
            Get
                Return dcB9b
            End Get
        End Property

        Public ReadOnly Property B9bVarColumn() As DataColumn
            Get
                Return dcB9bVar
            End Get
        End Property

        Public ReadOnly Property B9cColumn() As DataColumn
            Get
                Return dcB9c
            End Get
        End Property

        Public ReadOnly Property B9cVarColumn() As DataColumn
            Get
                Return dcB9cVar
            End Get
        End Property

        Public ReadOnly Property B9dColumn() As DataColumn
            Get
                Return dcB9d
            End Get
        End Property

        Public ReadOnly Property B9dVarColumn() As DataColumn
            Get
                Return dcB9dVar
            End Get
        End Property

        Public ReadOnly Property B9eColumn() As DataColumn
            Get
                Return dcB9e
            End Get
        End Property

        Public ReadOnly Property B9eVarColumn() As DataColumn
            Get
                Return dcB9eVar
            End Get
        End Property

        Public ReadOnly Property B10aColumn() As DataColumn
            Get
                Return dcB10a
            End Get
        End Property

        Public ReadOnly Property B10aVarColumn() As DataColumn
            Get
                Return dcB10aVar
            End Get
        End Property

        Public ReadOnly Property B10bColumn() As DataColumn
            Get
                Return dcB10b
            End Get
        End Property

        Public ReadOnly Property B10bVarColumn() As DataColumn
            Get
                Return dcB10bVar
            End Get
        End Property

        Public ReadOnly Property B10cColumn() As DataColumn
            Get
                Return dcB10c
            End Get
        End Property

        Public ReadOnly Property B10cVarColumn() As DataColumn
            Get
                Return dcB10cVar
            End Get
        End Property

        Public ReadOnly Property B10dColumn() As DataColumn
            Get
                Return dcB10d
            End Get
        End Property

        Public ReadOnly Property B10dVarColumn() As DataColumn
            Get
                Return dcB10dVar
            End Get
        End Property

        Public ReadOnly Property B11Column() As DataColumn
            Get
                Return dcB11
            End Get
        End Property

        Public ReadOnly Property B11VarColumn() As DataColumn
            Get
                Return dcB11Var
            End Get
        End Property

        Public ReadOnly Property B12Column() As DataColumn
            Get
                Return dcB12
            End Get
        End Property

        Public ReadOnly Property B12VarColumn() As DataColumn
            Get
                Return dcB12Var
            End Get
        End Property

        Public ReadOnly Property B13Column() As DataColumn
            Get
                Return dcB13
            End Get
        End Property

        Public ReadOnly Property B13VarColumn() As DataColumn
            Get
                Return dcB13Var
            End Get
        End Property

        Public ReadOnly Property B14Column() As DataColumn
            Get
                Return dcB14
            End Get
        End Property

        Public ReadOnly Property B14VarColumn() As DataColumn
            Get
                Return dcB14Var
            End Get
        End Property

        Public ReadOnly Property BColumn() As DataColumn
            Get
                Return dcB
            End Get
        End Property

        Public ReadOnly Property BVarColumn() As DataColumn
            Get
                Return dcBVar
            End Get
        End Property

        Public ReadOnly Property IntroProvOneriFinColumn() As DataColumn
            Get
                Return dcIntroProvOneriFin
            End Get
        End Property

        Public ReadOnly Property IntroProvPartecipColumn() As DataColumn
            Get
                Return dcIntroProvPartecip
            End Get
        End Property

        Public ReadOnly Property AlContrColumn() As DataColumn
            Get
                Return dcAlContr
            End Get
        End Property

        Public ReadOnly Property AlCollColumn() As DataColumn
            Get
                Return dcAlColl
            End Get
        End Property

        Public ReadOnly Property AlControllantiColumn() As DataColumn
            Get
                Return dcAlControllanti
            End Get
        End Property

        Public ReadOnly Property AlControlloColumn() As DataColumn
            Get
                Return dcAlControllo
            End Get
        End Property

        Public ReadOnly Property AlAltriColumn() As DataColumn
            Get
                Return dcAlAltri
            End Get
        End Property

        Public ReadOnly Property AlTotColumn() As DataColumn
            Get
                Return dcAlTot
            End Get
        End Property

        Public ReadOnly Property CommProvPartecipColumn() As DataColumn
            Get
                Return dcCommProvPartecip
            End Get
        End Property

        Public ReadOnly Property IntroAltriOneriFinColumn() As DataColumn
            Get
                Return dcIntroAltriOneriFin
            End Get
        End Property

        Public ReadOnly Property PreObbColumn() As DataColumn
            Get
                Return dcPreObb
            End Get
        End Property

        Public ReadOnly Property DebBancheColumn() As DataColumn
            Get
                Return dcDebBanche
            End Get
        End Property

        Public ReadOnly Property AltriColumn() As DataColumn
            Get
                Return dcAltri
            End Get
        End Property

        Public ReadOnly Property TotOnFinColumn() As DataColumn
            Get
                Return dcTotOnFin
            End Get
        End Property

        Public ReadOnly Property CommAltriOneriFinColumn() As DataColumn
            Get
                Return dcCommAltriOneriFin
            End Get
        End Property

        Public ReadOnly Property CommProvOneriFinColumn() As DataColumn
            Get
                Return dcCommProvOneriFin
            End Get
        End Property

        Public ReadOnly Property IncTabCommProvColumn() As DataColumn
            Get
                Return dcIncTabCommProv
            End Get
        End Property

        Public ReadOnly Property IncTabCommOneriColumn() As DataColumn
            Get
                Return dcIncTabCommOneri
            End Get
        End Property

        Public ReadOnly Property ProvTotColumn() As DataColumn
            Get
                Return dcProvTot
            End Get
        End Property

        Public ReadOnly Property Q_C16dColumn() As DataColumn
            Get
                Return dcQ_C16d
            End Get
        End Property

        Public ReadOnly Property OneriTotColumn() As DataColumn
            Get
                Return dcOneriTot
            End Get
        End Property

        Public ReadOnly Property Q_C17Column() As DataColumn
            Get
                Return dcQ_C17
            End Get
        End Property

        Public ReadOnly Property CommRettificheFinColumn() As DataColumn
            Get
                Return dcCommRettificheFin
            End Get
        End Property

        Public ReadOnly Property IntroRicaviEccColumn() As DataColumn
            Get
                Return dcIntroRicaviEcc
            End Get
        End Property

        Public ReadOnly Property TotRicaviEccColumn() As DataColumn
            Get
                Return dcTotRicaviEcc
            End Get
        End Property

        Public ReadOnly Property CommRicaviEccColumn() As DataColumn
            Get
                Return dcCommRicaviEcc
            End Get
        End Property

        Public ReadOnly Property IntroCostiEccColumn() As DataColumn
            Get
                Return dcIntroCostiEcc
            End Get
        End Property

        Public ReadOnly Property TotCostiEccColumn() As DataColumn
            Get
                Return dcTotCostiEcc
            End Get
        End Property

        Public ReadOnly Property CommCostiEccColumn() As DataColumn
            Get
                Return dcCommCostiEcc
            End Get
        End Property

        Public ReadOnly Property IntroImposteColumn() As DataColumn
            Get
                Return dcIntroImposte
            End Get
        End Property

        Public ReadOnly Property DaImposteColumn() As DataColumn
            Get
                Return dcDaImposte
            End Get
        End Property

        Public ReadOnly Property TotDiffTempDedColumn() As DataColumn
            Get
                Return dcTotDiffTempDed
            End Get
        End Property

        Public ReadOnly Property TotDiffTempDed_IRColumn() As DataColumn
            Get
                Return dcTotDiffTempDed_IR
            End Get
        End Property

        Public ReadOnly Property TotDiffTempImpColumn() As DataColumn
            Get
                Return dcTotDiffTempImp
            End Get
        End Property

        Public ReadOnly Property TotDiffTempImp_IRColumn() As DataColumn
            Get
                Return dcTotDiffTempImp_IR
            End Get
        End Property

        Public ReadOnly Property TotDiffTempNetteColumn() As DataColumn
            Get
                Return dcTotDiffTempNette
            End Get
        End Property

        Public ReadOnly Property TotDiffTempNette_IRColumn() As DataColumn
            Get
                Return dcTotDiffTempNette_IR
            End Get
        End Property

        Public ReadOnly Property FdImpCorrDiffAntColumn() As DataColumn
            Get
                Return dcFdImpCorrDiffAnt
            End Get
        End Property

        Public ReadOnly Property FdImpCorrDiffAnt_IRColumn() As DataColumn
            Get
                Return dcFdImpCorrDiffAnt_IR
            End Get
        End Property

        Public ReadOnly Property ImpDiffAntColumn() As DataColumn
            Get
                Return dcImpDiffAnt
            End Get
        End Property

        Public ReadOnly Property ImpDiffAnt_IRColumn() As DataColumn
            Get
                Return dcImpDiffAnt_IR
            End Get
        End Property

        Public ReadOnly Property IncRiconciliazioneColumn() As DataColumn
            Get
                Return dcIncRiconciliazione
            End Get
        End Property

        Public ReadOnly Property CalcRiconciliazioneColumn() As DataColumn
            Get
                Return dcCalcRiconciliazione
            End Get
        End Property

        Public ReadOnly Property RisPrimaImpIresColumn() As DataColumn
            Get
                Return dcRisPrimaImpIres
            End Get
        End Property

        Public ReadOnly Property OnFiscIresColumn() As DataColumn
            Get
                Return dcOnFiscIres
            End Get
        End Property

        Public ReadOnly Property DiffAumIresColumn() As DataColumn
            Get
                Return dcDiffAumIres
            End Get
        End Property

        Public ReadOnly Property DiffDimIresColumn() As DataColumn
            Get
                Return dcDiffDimIres
            End Get
        End Property

        Public ReadOnly Property RisImpDiffIresColumn() As DataColumn
            Get
                Return dcRisImpDiffIres
            End Get
        End Property

        Public ReadOnly Property ImpIresColumn() As DataColumn
            Get
                Return dcImpIres
            End Get
        End Property

        Public ReadOnly Property SalIrapColumn() As DataColumn
            Get
                Return dcSalIrap
            End Get
        End Property

        Public ReadOnly Property AliqIrapColumn() As DataColumn
            Get
                Return dcAliqIrap
            End Get
        End Property

        Public ReadOnly Property OnFiscIrapColumn() As DataColumn
            Get
                Return dcOnFiscIrap
            End Get
        End Property

        Public ReadOnly Property DiffAumIrapColumn() As DataColumn
            Get
                Return dcDiffAumIrap
            End Get
        End Property

        Public ReadOnly Property DiffDimIrapColumn() As DataColumn
            Get
                Return dcDiffDimIrap
            End Get
        End Property

        Public ReadOnly Property SalIrapDiffColumn() As DataColumn
            Get
                Return dcSalIrapDiff
            End Get
        End Property

        Public ReadOnly Property ImpIrapColumn() As DataColumn
            Get
                Return dcImpIrap
            End Get
        End Property

        Public ReadOnly Property ImpIncrIresColumn() As DataColumn
            Get
                Return dcImpIncrIres
            End Get
        End Property

        Public ReadOnly Property ImpUtIresColumn() As DataColumn
            Get
                Return dcImpUtIres
            End Get
        End Property

        Public ReadOnly Property ImpEscluseIresColumn() As DataColumn
            Get
                Return dcImpEscluseIres
            End Get
        End Property

        Public ReadOnly Property TotImpIresColumn() As DataColumn
            Get
                Return dcTotImpIres
            End Get
        End Property

        Public ReadOnly Property ImpIncrIrapColumn() As DataColumn
            Get
                Return dcImpIncrIrap
            End Get
        End Property

        Public ReadOnly Property ImpUtIrapColumn() As DataColumn
            Get
                Return dcImpUtIrap
            End Get
        End Property

        Public ReadOnly Property ImpEscluseIrapColumn() As DataColumn
            Get
                Return dcImpEscluseIrap
            End Get
        End Property

        Public ReadOnly Property TotImpIrapColumn() As DataColumn
            Get
                Return dcTotImpIrap
            End Get
        End Property

        Public ReadOnly Property DedIncrIresColumn() As DataColumn
            Get
                Return dcDedIncrIres
            End Get
        End Property

        Public ReadOnly Property DedUtIresColumn() As DataColumn
            Get
                Return dcDedUtIres
            End Get
        End Property

        Public ReadOnly Property DedEscluseIresColumn() As DataColumn
            Get
                Return dcDedEscluseIres
            End Get
        End Property

        Public ReadOnly Property TotDedIresColumn() As DataColumn
            Get
                Return dcTotDedIres
            End Get
        End Property

        Public ReadOnly Property DedIncrIrapColumn() As DataColumn
            Get
                Return dcDedIncrIrap
            End Get
        End Property

        Public ReadOnly Property DedUtIrapColumn() As DataColumn
            Get
                Return dcDedUtIrap
            End Get
        End Property

        Public ReadOnly Property DedEscluseIrapColumn() As DataColumn
            Get
                Return dcDedEscluseIrap
            End Get
        End Property

        Public ReadOnly Property TotDedIrapColumn() As DataColumn
            Get
                Return dcTotDedIrap
            End Get
        End Property

        Public ReadOnly Property TotIresColumn() As DataColumn
            Get
                Return dcTotIres
            End Get
        End Property

        Public ReadOnly Property TotIrapColumn() As DataColumn
            Get
                Return dcTotIrap
            End Get
        End Property

        Public ReadOnly Property UtPerdEsPrecIresColumn() As DataColumn
            Get
                Return dcUtPerdEsPrecIres
            End Get
        End Property

        Public ReadOnly Property AltreVarIresColumn() As DataColumn
            Get
                Return dcAltreVarIres
            End Get
        End Property

        Public ReadOnly Property AltreDedIrapColumn() As DataColumn
            Get
                Return dcAltreDedIrap
            End Get
        End Property

        Public ReadOnly Property TotImpFiscIresColumn() As DataColumn
            Get
                Return dcTotImpFiscIres
            End Get
        End Property

        Public ReadOnly Property TotImpFiscIrapColumn() As DataColumn
            Get
                Return dcTotImpFiscIrap
            End Get
        End Property

        Public ReadOnly Property TotImpReddIresColumn() As DataColumn
            Get
                Return dcTotImpReddIres
            End Get
        End Property

        Public ReadOnly Property TotImpReddIrapColumn() As DataColumn
            Get
                Return dcTotImpReddIrap
            End Get
        End Property

        Public ReadOnly Property AliqIresCorrColumn() As DataColumn
            Get
                Return dcAliqIresCorr
            End Get
        End Property

        Public ReadOnly Property AliqDiffPermCorrColumn() As DataColumn
            Get
                Return dcAliqDiffPermCorr
            End Get
        End Property

        Public ReadOnly Property AliqDiffTempImpCorrColumn() As DataColumn
            Get
                Return dcAliqDiffTempImpCorr
            End Get
        End Property

        Public ReadOnly Property AliqDiffTempDedCorrColumn() As DataColumn
            Get
                Return dcAliqDiffTempDedCorr
            End Get
        End Property

        Public ReadOnly Property AliqUtiPerdCorrColumn() As DataColumn
            Get
                Return dcAliqUtiPerdCorr
            End Get
        End Property

        Public ReadOnly Property AliqAbbattiCorrColumn() As DataColumn
            Get
                Return dcAliqAbbattiCorr
            End Get
        End Property

        Public ReadOnly Property AliqEffIresCorrColumn() As DataColumn
            Get
                Return dcAliqEffIresCorr
            End Get
        End Property

        Public ReadOnly Property AliqIresPrecColumn() As DataColumn
            Get
                Return dcAliqIresPrec
            End Get
        End Property

        Public ReadOnly Property CalcAliqIresPrecColumn() As DataColumn
            Get
                Return dcCalcAliqIresPrec
            End Get
        End Property

        Public ReadOnly Property AliqDiffPermPrecColumn() As DataColumn
            Get
                Return dcAliqDiffPermPrec
            End Get
        End Property

        Public ReadOnly Property FlagAliqDiffPermPrecColumn() As DataColumn
            Get
                Return dcFlagAliqDiffPermPrec
            End Get
        End Property

        Public ReadOnly Property AliqDiffTempImpPrecColumn() As DataColumn
            Get
                Return dcAliqDiffTempImpPrec
            End Get
        End Property

        ''' <summary>
        ''' This flag accessor ends in ImpP, not ImpPrec as in FlagAliqDiffPermPrecColumn, so a
        ''' search for the Prec form misses it.
        ''' </summary>
        Public ReadOnly Property FlagAliqDiffTempImpPColumn() As DataColumn
            Get
                Return dcFlagAliqDiffTempImpP
            End Get
        End Property

        Public ReadOnly Property AliqDiffTempDedPrecColumn() As DataColumn
            Get
                Return dcAliqDiffTempDedPrec
            End Get
        End Property

        ''' <summary>
        ''' This name is shortened the same way and ends in DedP.
        ''' </summary>
        Public ReadOnly Property FlagAliqDiffTempDedPColumn() As DataColumn
            Get
                Return dcFlagAliqDiffTempDedP
            End Get
        End Property

        ''' <summary>
        ''' From here each Flag accessor is declared before the matching Aliq...Prec name, the
        ''' reverse of the order above. The order carries no meaning at run time.
        ''' </summary>
        Public ReadOnly Property FlagAliqUtiPerdPrecColumn() As DataColumn
            Get
                Return dcFlagAliqUtiPerdPrec
            End Get
        End Property

        Public ReadOnly Property AliqUtiPerdPrecColumn() As DataColumn
            Get
                Return dcAliqUtiPerdPrec
            End Get
        End Property

        Public ReadOnly Property FlagAliqAbbattiPrecColumn() As DataColumn
            Get
                Return dcFlagAliqAbbattiPrec
            End Get
        End Property

        Public ReadOnly Property AliqAbbattiPrecColumn() As DataColumn
            Get
                Return dcAliqAbbattiPrec
            End Get
        End Property

        Public ReadOnly Property FlagAliqEffIresPrecColumn() As DataColumn
            Get
                Return dcFlagAliqEffIresPrec
            End Get
        End Property

        Public ReadOnly Property AliqEffIresPrecColumn() As DataColumn
            Get
                Return dcAliqEffIresPrec
            End Get
        End Property

        Public ReadOnly Property CommImposteColumn() As DataColumn
            Get
                Return dcCommImposte
            End Get
        End Property

        Public ReadOnly Property DaImpostePerdColumn() As DataColumn
            Get
                Return dcDaImpostePerd
            End Get
        End Property

        Public ReadOnly Property CheckAnnoPrecColumn() As DataColumn
            Get
                Return dcCheckAnnoPrec
            End Get
        End Property

        Public ReadOnly Property PFCorAmmEsColumn() As DataColumn
            Get
                Return dcPFCorAmmEs
            End Get
        End Property

        Public ReadOnly Property PFCorAmmPreColumn() As DataColumn
            Get
                Return dcPFCorAmmPre
            End Get
        End Property

        Public ReadOnly Property PFCorTotPerFiscColumn() As DataColumn
            Get
                Return dcPFCorTotPerFisc
            End Get
        End Property

        Public ReadOnly Property PFCorAmmNuovoColumn() As DataColumn
            Get
                Return dcPFCorAmmNuovo
            End Get
        End Property

        Public ReadOnly Property PFCorPerNuovoColumn() As DataColumn
            Get
                Return dcPFCorPerNuovo
            End Get
        End Property

        Public ReadOnly Property PFCorImpNuovoColumn() As DataColumn
            Get
                Return dcPFCorImpNuovo
            End Get
        End Property

        ''' <summary>
        ''' If this column is removed from Columns, the accessor still returns the removed object.
        ''' Bridator Table is then Nothing, and indexing a row with it throws.
        ''' </summary>
        Public ReadOnly Property CommCEColumn() As DataColumn
            Get
                Return dcCommCE
            End Get
        End Property

        Public ReadOnly Property EscludiAGeoColumn() As DataColumn
            Get
                Return dcEscludiAGeo
            End Get
        End Property

        Public ReadOnly Property EscludiProvColumn() As DataColumn
            Get
                Return dcEscludiProv
            End Get
        End Property

        Public ReadOnly Property EscludiAltriProvColumn() As DataColumn
            Get
                Return dcEscludiAltriProv
            End Get
        End Property

        Public ReadOnly Property EscludiIntOnColumn() As DataColumn
            Get
                Return dcEscludiIntOn
            End Get
        End Property

        Public ReadOnly Property EscludiIntColumn() As DataColumn
            Get
                Return dcEscludiInt
            End Get
        End Property

        Public ReadOnly Property BloccaRicCatColumn() As DataColumn
            Get
                Return dcBloccaRicCat
            End Get
        End Property

        Public ReadOnly Property BloccaRicCat2Column() As DataColumn
            Get
                Return dcBloccaRicCat2
            End Get
        End Property

        Public ReadOnly Property BloccaRicCat3Column() As DataColumn
            Get
                Return dcBloccaRicCat3
            End Get
        End Property

        Public ReadOnly Property AttTesoreria_RColumn() As DataColumn
            Get
                Return dcAttTesoreria_R
            End Get
        End Property

        Public ReadOnly Property AttTesoreria_SColumn() As DataColumn
            Get
                Return dcAttTesoreria_S
            End Get
        End Property

        Public ReadOnly Property CalcDiffDedColumn() As DataColumn
            Get
                Return dcCalcDiffDed
            End Get
        End Property

        Public ReadOnly Property CalcDiffImpColumn() As DataColumn
            Get
                Return dcCalcDiffImp
            End Get
        End Property

        Public ReadOnly Property CalcImpCorrIRAPColumn() As DataColumn
            Get
                Return dcCalcImpCorrIRAP
            End Get
        End Property

        Public ReadOnly Property IncRiepCorrDiffAntColumn() As DataColumn
            Get
                Return dcIncRiepCorrDiffAnt
            End Get
        End Property

        Public ReadOnly Property E20_PColumn() As DataColumn
            Get
                Return dcE20_P
            End Get
        End Property

        Public ReadOnly Property E20_CColumn() As DataColumn
            Get
                Return dcE20_C
            End Get
        End Property

        Public ReadOnly Property Correnti_PColumn() As DataColumn
            Get
                Return dcCorrenti_P
            End Get
        End Property

        Public ReadOnly Property Correnti_CColumn() As DataColumn
            Get
                Return dcCorrenti_C
            End Get
        End Property

        Public ReadOnly Property IRES_PColumn() As DataColumn
            Get
                Return dcIRES_P
            End Get
        End Property

        Public ReadOnly Property IRES_CColumn() As DataColumn
            Get
                Return dcIRES_C
            End Get
        End Property

        Public ReadOnly Property IRAP_PColumn() As DataColumn
            Get
                Return dcIRAP_P
            End Get
        End Property

        Public ReadOnly Property IRAP_CColumn() As DataColumn
            Get
                Return dcIRAP_C
            End Get
        End Property

        Public ReadOnly Property ImpSost_PColumn() As DataColumn
            Get
                Return dcImpSost_P
            End Get
        End Property

        Public ReadOnly Property ImpSost_CColumn() As DataColumn
            Get
                Return dcImpSost_C
            End Get
        End Property

        Public ReadOnly Property OneriTraspCons_PColumn() As DataColumn
            Get
                Return dcOneriTraspCons_P
            End Get
        End Property

        Public ReadOnly Property OneriTraspCons_CColumn() As DataColumn
            Get
                Return dcOneriTraspCons_C
            End Get
        End Property

        Public ReadOnly Property ProvTraspCons_PColumn() As DataColumn
            Get
                Return dcProvTraspCons_P
            End Get
        End Property

        Public ReadOnly Property ProvTraspCons_CColumn() As DataColumn
            Get
                Return dcProvTraspCons_C
            End Get
        End Property

        Public ReadOnly Property ImpEsPrec_PColumn() As DataColumn
            Get
                Return dcImpEsPrec_P
            End Get
        End Property

        Public ReadOnly Property ImpEsPrec_CColumn() As DataColumn
            Get
                Return dcImpEsPrec_C
            End Get
        End Property

        Public ReadOnly Property ImpDiffAnt_PColumn() As DataColumn
            Get
                Return dcImpDiffAnt_P
            End Get
        End Property

        Public ReadOnly Property ImpDiffAnt_CColumn() As DataColumn
            Get
                Return dcImpDiffAnt_C
            End Get
        End Property

        Public ReadOnly Property DiffAntIRES_PColumn() As DataColumn
            Get
                Return dcDiffAntIRES_P
            End Get
        End Property

#End Region

    End Class

End Class
