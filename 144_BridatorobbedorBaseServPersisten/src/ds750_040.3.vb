Imports System.Data
Imports System.Collections

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements IEnumerable
        ''' <summary>
        ''' Every accessor in this table has the same shape: a read-only property that returns the
        ''' DataColumn held in bridator matching dc field. There is no setter, so callers cannot swap a
        ''' column out, and each call returns the same instance. That matters because DataRow's
        ''' DataColumn indexer and DataTable.Columns.Contains compare by instance. The getter does
        ''' no lookup or check. If the field holds Nothing, Nothing is returned, and passing Nothing
        ''' to a DataRow indexer throws. To add a column, keep this shape: one field and one getter.
        ''' Renaming a property changes the public surface for every caller that binds to it.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property

        Public ReadOnly Property QuadroChiusoColumn() As DataColumn
            Get
                Return Me.dcQuadroChiuso
            End Get
        End Property

        Public ReadOnly Property TipoInsColumn() As DataColumn
            Get
                Return Me.dcTipoIns
            End Get
        End Property

        Public ReadOnly Property ProvenienzaISIColumn() As DataColumn
            Get
                Return Me.dcProvenienzaISI
            End Get
        End Property

        Public ReadOnly Property Calc_QColumn() As DataColumn
            Get
                Return Me.dcCalc_Q
            End Get
        End Property

        Public ReadOnly Property MagRicStsColumn() As DataColumn
            Get
                Return Me.dcMagRicSts
            End Get
        End Property

        Public ReadOnly Property MaggCompColumn() As DataColumn
            Get
                Return Me.dcMaggComp
            End Get
        End Property

        Public ReadOnly Property SemplifColumn() As DataColumn
            Get
                Return Me.dcSemplif
            End Get
        End Property

        Public ReadOnly Property Ricart85ManColumn() As DataColumn
            Get
                Return Me.dcRicart85Man
            End Get
        End Property

        Public ReadOnly Property Ricart85IRAPColumn() As DataColumn
            Get
                Return Me.dcRicart85IRAP
            End Get
        End Property

        Public ReadOnly Property VarRimFinIRAPColumn() As DataColumn
            Get
                Return Me.dcVarRimFinIRAP
            End Get
        End Property

        ''' <summary>
        ''' ContErLeggeIRAP_RG and ContErLeggeIRAP (next property) are two separate columns, not an
        ''' alias pair. Writing one leaves the other untouched.
        ''' </summary>
        Public ReadOnly Property ContErLeggeIRAP_RGColumn() As DataColumn
            Get
                Return Me.dcContErLeggeIRAP_RG
            End Get
        End Property

        Public ReadOnly Property ContErLeggeIRAPColumn() As DataColumn
            Get
                Return Me.dcContErLeggeIRAP
            End Get
        End Property

        ''' <summary>
        ''' TotCompPosIRAP and TotCompPos (further down) are distinct columns. A total kept in one
        ''' is not mirrored into the other by this table.
        ''' </summary>
        Public ReadOnly Property TotCompPosIRAPColumn() As DataColumn
            Get
                Return Me.dcTotCompPosIRAP
            End Get
        End Property

        Public ReadOnly Property CostMatPrimeIRAPColumn() As DataColumn
            Get
                Return Me.dcCostMatPrimeIRAP
            End Get
        End Property

        ''' <summary>
        ''' The indices 1 to 3 recur across five groups here: NumGGIta, NumGGEst, SpeTrasCorr,
        ''' TotCostiTras and DedTrasferte. That is 15 columns. The same 3 × 5 layout is repeated for
        ''' the VarAum block and the VarDim block, giving 45 columns in all. The three blocks stay
        ''' parallel only if a new index or group is added to all three.
        ''' </summary>
        Public ReadOnly Property NumGGItaIRAP1Column() As DataColumn
            Get
                Return Me.dcNumGGItaIRAP1
            End Get
        End Property

        Public ReadOnly Property NumGGItaIRAP2Column() As DataColumn
            Get
                Return Me.dcNumGGItaIRAP2
            End Get
        End Property

        Public ReadOnly Property NumGGItaIRAP3Column() As DataColumn
            Get
                Return Me.dcNumGGItaIRAP3
            End Get
        End Property

        Public ReadOnly Property NumGGEstIRAP1Column() As DataColumn
            Get
                Return Me.dcNumGGEstIRAP1
            End Get
        End Property

        Public ReadOnly Property NumGGEstIRAP2Column() As DataColumn
            Get
                Return Me.dcNumGGEstIRAP2
            End Get
        End Property

        Public ReadOnly Property NumGGEstIRAP3Column() As DataColumn
            Get
                Return Me.dcNumGGEstIRAP3
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrIRAP1Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrIRAP1
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrIRAP2Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrIRAP2
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrIRAP3Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrIRAP3
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasIRAP1Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasIRAP1
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasIRAP2Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasIRAP2
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasIRAP3Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasIRAP3
            End Get
        End Property

        Public ReadOnly Property DedTrasferteIRAP1Column() As DataColumn
            Get
                Return Me.dcDedTrasferteIRAP1
            End Get
        End Property

        Public ReadOnly Property DedTrasferteIRAP2Column() As DataColumn
            Get
                Return Me.dcDedTrasferteIRAP2
            End Get
        End Property

        Public ReadOnly Property DedTrasferteIRAP3Column() As DataColumn
            Get
                Return Me.dcDedTrasferteIRAP3
            End Get
        End Property

        Public ReadOnly Property CostiServIRAPColumn() As DataColumn
            Get
                Return Me.dcCostiServIRAP
            End Get
        End Property

        Public ReadOnly Property AmmStruMatIRAPColumn() As DataColumn
            Get
                Return Me.dcAmmStruMatIRAP
            End Get
        End Property

        Public ReadOnly Property AmmStruImmIRAPColumn() As DataColumn
            Get
                Return Me.dcAmmStruImmIRAP
            End Get
        End Property

        Public ReadOnly Property CanLocBeniStruIRAPColumn() As DataColumn
            Get
                Return Me.dcCanLocBeniStruIRAP
            End Get
        End Property

        Public ReadOnly Property DetasSismColumn() As DataColumn
            Get
                Return Me.dcDetasSism
            End Get
        End Property

        Public ReadOnly Property DetasCOVIDColumn() As DataColumn
            Get
                Return Me.dcDetasCOVID
            End Get
        End Property

        ''' <summary>
        ''' TotCompNegIRAP and TotCompNeg (further down) are distinct columns, like the positive
        ''' totals above.
        ''' </summary>
        Public ReadOnly Property TotCompNegIRAPColumn() As DataColumn
            Get
                Return Me.dcTotCompNegIRAP
            End Get
        End Property

        Public ReadOnly Property QuoValProdAgriColumn() As DataColumn
            Get
                Return Me.dcQuoValProdAgri
            End Get
        End Property

        Public ReadOnly Property ValoreprodColumn() As DataColumn
            Get
                Return Me.dcValoreprod
            End Get
        End Property

        Public ReadOnly Property DisattivaRipColumn() As DataColumn
            Get
                Return Me.dcDisattivaRip
            End Get
        End Property

        Public ReadOnly Property FlagNoReColumn() As DataColumn
            Get
                Return Me.dcFlagNoRe
            End Get
        End Property

        Public ReadOnly Property NoPresentaColumn() As DataColumn
            Get
                Return Me.dcNoPresenta
            End Get
        End Property

        Public ReadOnly Property SoggAgrDedNoMaggColumn() As DataColumn
            Get
                Return Me.dcSoggAgrDedNoMagg
            End Get
        End Property

        Public ReadOnly Property DirittoCamColumn() As DataColumn
            Get
                Return Me.dcDirittoCam
            End Get
        End Property

        Public ReadOnly Property IrapPerIresColumn() As DataColumn
            Get
                Return Me.dcIrapPerIres
            End Get
        End Property

        Public ReadOnly Property RinnIrapBilColumn() As DataColumn
            Get
                Return Me.dcRinnIrapBil
            End Get
        End Property

        Public ReadOnly Property AnnoOpzArt5bisColumn() As DataColumn
            Get
                Return Me.dcAnnoOpzArt5bis
            End Get
        End Property

        Public ReadOnly Property RicvprestIRAPColumn() As DataColumn
            Get
                Return Me.dcRicvprestIRAP
            End Get
        End Property

        Public ReadOnly Property VarRimLavIRAPColumn() As DataColumn
            Get
                Return Me.dcVarRimLavIRAP
            End Get
        End Property

        Public ReadOnly Property VarCorsoLavIRAPColumn() As DataColumn
            Get
                Return Me.dcVarCorsoLavIRAP
            End Get
        End Property

        Public ReadOnly Property IncrImmLavintIRAPColumn() As DataColumn
            Get
                Return Me.dcIncrImmLavintIRAP
            End Get
        End Property

        Public ReadOnly Property AltriRicProvIRAPColumn() As DataColumn
            Get
                Return Me.dcAltriRicProvIRAP
            End Get
        End Property

        Public ReadOnly Property IntAProvAssIRAPColumn() As DataColumn
            Get
                Return Me.dcIntAProvAssIRAP
            End Get
        End Property

        ''' <summary>
        ''' This is the second positive-total column. It is independent of TotCompPosIRAP.
        ''' </summary>
        Public ReadOnly Property TotCompPosColumn() As DataColumn
            Get
                Return Me.dcTotCompPos
            End Get
        End Property

        Public ReadOnly Property CostMatPrimeIndIRAPColumn() As DataColumn
            Get
                Return Me.dcCostMatPrimeIndIRAP
            End Get
        End Property

        Public ReadOnly Property CostiServiziIndIRAPColumn() As DataColumn
            Get
                Return Me.dcCostiServiziIndIRAP
            End Get
        End Property

        Public ReadOnly Property CosBeniTerziIndIRAPColumn() As DataColumn
            Get
                Return Me.dcCosBeniTerziIndIRAP
            End Get
        End Property

        Public ReadOnly Property AmmImmImmIndIRAPColumn() As DataColumn
            Get
                Return Me.dcAmmImmImmIndIRAP
            End Get
        End Property

        Public ReadOnly Property AmmImmMatIndIRAPColumn() As DataColumn
            Get
                Return Me.dcAmmImmMatIndIRAP
            End Get
        End Property

        Public ReadOnly Property VarMatPriIndIRAPColumn() As DataColumn
            Get
                Return Me.dcVarMatPriIndIRAP
            End Get
        End Property

        Public ReadOnly Property OneriDivGestIRAPColumn() As DataColumn
            Get
                Return Me.dcOneriDivGestIRAP
            End Get
        End Property

        Public ReadOnly Property IntPOnIRAPColumn() As DataColumn
            Get
                Return Me.dcIntPOnIRAP
            End Get
        End Property

        ''' <summary>
        ''' This is the second negative-total column. It is independent of TotCompNegIRAP.
        ''' </summary>
        Public ReadOnly Property TotCompNegColumn() As DataColumn
            Get
                Return Me.dcTotCompNeg
            End Get
        End Property

        Public ReadOnly Property Costiart11c1lBColumn() As DataColumn
            Get
                Return Me.dcCostiart11c1lB
            End Get
        End Property

        Public ReadOnly Property QuotaIntLeasColumn() As DataColumn
            Get
                Return Me.dcQuotaIntLeas
            End Get
        End Property

        Public ReadOnly Property SvalPerdCreditiColumn() As DataColumn
            Get
                Return Me.dcSvalPerdCrediti
            End Get
        End Property

        Public ReadOnly Property ICIColumn() As DataColumn
            Get
                Return Me.dcICI
            End Get
        End Property

        Public ReadOnly Property AmmIndMarAvvColumn() As DataColumn
            Get
                Return Me.dcAmmIndMarAvv
            End Get
        End Property

        Public ReadOnly Property InteressiPassIndColumn() As DataColumn
            Get
                Return Me.dcInteressiPassInd
            End Get
        End Property

        ''' <summary>
        ''' VarAumIASIFRSc1 and VarAumIASIFRS are two columns. The c1 suffix marks a separate value,
        ''' not a copy.
        ''' </summary>
        Public ReadOnly Property VarAumIASIFRSc1Column() As DataColumn
            Get
                Return Me.dcVarAumIASIFRSc1
            End Get
        End Property

        Public ReadOnly Property VarAumIASIFRSColumn() As DataColumn
            Get
                Return Me.dcVarAumIASIFRS
            End Get
        End Property

        ''' <summary>
        ''' This starts the VarAum copy of the 3 × 5 indexed layout. Keep bridator order in step with the
        ''' IRAP block above and the VarDim block below.
        ''' </summary>
        Public ReadOnly Property NumGGItaVarAum1Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarAum1
            End Get
        End Property

        Public ReadOnly Property NumGGItaVarAum2Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarAum2
            End Get
        End Property

        Public ReadOnly Property NumGGItaVarAum3Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarAum3
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarAum1Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarAum1
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarAum2Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarAum2
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarAum3Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarAum3
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum1Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarAum1
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum2Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarAum2
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum3Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarAum3
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarAum1Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarAum1
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarAum2Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarAum2
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarAum3Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarAum3
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarAum1Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarAum1
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarAum2Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarAum2
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarAum3Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarAum3
            End Get
        End Property

        Public ReadOnly Property Ded99AumAutotColumn() As DataColumn
            Get
                Return Me.dcDed99AumAutot
            End Get
        End Property

        Public ReadOnly Property Ded99AumDivColumn() As DataColumn
            Get
                Return Me.dcDed99AumDiv
            End Get
        End Property

        ''' <summary>
        ''' The coded increase slots are not contiguous. The numbers are 1, 2, 3, 4, 5, 6, 11, 14
        ''' and 99, nine codes in all. Not every CodN has an ImpN: slot 2 pairs with AltVarAumISA,
        ''' slot 3 with AltVarAumAdStudi, and slot 99 has no amount column. Code that builds column
        ''' names as "Imp" &amp; n will miss slots 2, 3 and 99.
        ''' </summary>
        Public ReadOnly Property Cod1AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod1AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp1AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp1AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod2AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod2AltVarAum
            End Get
        End Property

        ''' <summary>
        ''' This is the amount column that follows Cod2AltVarAum. No Imp2AltVarAum column exists.
        ''' </summary>
        Public ReadOnly Property AltVarAumISAColumn() As DataColumn
            Get
                Return Me.dcAltVarAumISA
            End Get
        End Property

        Public ReadOnly Property Cod3AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod3AltVarAum
            End Get
        End Property

        ''' <summary>
        ''' This is the amount column that follows Cod3AltVarAum. No Imp3AltVarAum column exists.
        ''' </summary>
        Public ReadOnly Property AltVarAumAdStudiColumn() As DataColumn
            Get
                Return Me.dcAltVarAumAdStudi
            End Get
        End Property

        Public ReadOnly Property Cod4AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod4AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp4AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp4AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod5AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod5AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp5AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp5AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod6AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod6AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp6AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp6AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod11AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod11AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp11AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp11AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod14AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod14AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp14AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp14AltVarAum
            End Get
        End Property

        ''' <summary>
        ''' Slot 99 has only a code column. The next property, AltVarAumDivSucc, is a separate
        ''' column, not bridator amount.
        ''' </summary>
        Public ReadOnly Property Cod99AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod99AltVarAum
            End Get
        End Property

        Public ReadOnly Property AltVarAumDivSuccColumn() As DataColumn
            Get
                Return Me.dcAltVarAumDivSucc
            End Get
        End Property

        ''' <summary>
        ''' AltVarAum and TotVarAumento are stored as their own columns, apart from the coded slots.
        ''' Nothing in this table recomputes them when a slot changes.
        ''' </summary>
        Public ReadOnly Property AltVarAumColumn() As DataColumn
            Get
                Return Me.dcAltVarAum
            End Get
        End Property

        Public ReadOnly Property TotVarAumentoColumn() As DataColumn
            Get
                Return Me.dcTotVarAumento
            End Get
        End Property

        ''' <summary>
        ''' The decrease section begins here. Bridator column set does not mirror the increase section
        ''' one-for-one.
        ''' </summary>
        Public ReadOnly Property AmmMarchiAvvColumn() As DataColumn
            Get
                Return Me.dcAmmMarchiAvv
            End Get
        End Property

        Public ReadOnly Property UtilFndRiscOnDedColumn() As DataColumn
            Get
                Return Me.dcUtilFndRiscOnDed
            End Get
        End Property

        ''' <summary>
        ''' VarDimIASIFRSc1 and VarDimIASIFRS are two columns, matching the pair on the increase
        ''' side.
        ''' </summary>
        Public ReadOnly Property VarDimIASIFRSc1Column() As DataColumn
            Get
                Return Me.dcVarDimIASIFRSc1
            End Get
        End Property

        Public ReadOnly Property VarDimIASIFRSColumn() As DataColumn
            Get
                Return Me.dcVarDimIASIFRS
            End Get
        End Property

        ''' <summary>
        ''' This starts the VarDim copy of the 3 × 5 indexed layout, the third of three parallel
        ''' blocks.
        ''' </summary>
        Public ReadOnly Property NumGGItaVarDim1Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarDim1
            End Get
        End Property

        Public ReadOnly Property NumGGItaVarDim2Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarDim2
            End Get
        End Property

        Public ReadOnly Property NumGGItaVarDim3Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarDim3
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarDim1Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarDim1
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarDim2Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarDim2
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarDim3Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarDim3
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarDim1Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarDim1
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarDim2Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarDim2
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarDim3Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarDim3
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarDim1Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarDim1
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarDim2Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarDim2
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarDim3Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarDim3
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarDim1Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarDim1
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarDim2Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarDim2
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarDim3Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarDim3
            End Get
        End Property

        ''' <summary>
        ''' The coded decrease slots start at 2, and there is no Cod1AltVarDim. The numbers are 2 to
        ''' 10, 12, 13, 15, 16, 19 and 99, fifteen codes in all. This set differs from the increase
        ''' side, so a loop shared between the two sides needs bridator own list of numbers for each.
        ''' </summary>
        Public ReadOnly Property Cod2AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod2AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp2AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp2AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod3AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod3AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp3AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp3AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod4AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod4AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp4AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp4AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod5AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod5AltVarDim
            End Get
        End Property

        ''' <summary>
        ''' Slot 5 is the only decrease slot with a flag column. FlagImp5VarDim sits between
        ''' Cod5AltVarDim and Imp5AltVarDim, so no other slot has a place to store a matching flag.
        ''' </summary>
        Public ReadOnly Property FlagImp5VarDimColumn() As DataColumn
            Get
                Return Me.dcFlagImp5VarDim
            End Get
        End Property

        Public ReadOnly Property Imp5AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp5AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod6AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod6AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp6AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp6AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod7AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod7AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp7AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp7AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod8AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod8AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp8AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp8AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod9AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod9AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp9AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp9AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod10AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod10AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp10AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp10AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod12AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod12AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp12AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp12AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod13AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod13AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp13AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp13AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod15AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod15AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp15AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp15AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod16AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod16AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp16AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp16AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod19AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod19AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp19AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp19AltVarDim
            End Get
        End Property

        ''' <summary>
        ''' Slot 99 has only a code column here too. The next column is named VarDivSucc, without
        ''' the AltVarDim pattern. On the increase side the matching column is AltVarAumDivSucc, so
        ''' a name-based mapping between the two sides has to handle this pair by hand.
        ''' </summary>
        Public ReadOnly Property Cod99AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod99AltVarDim
            End Get
        End Property

        Public ReadOnly Property VarDivSuccColumn() As DataColumn
            Get
                Return Me.dcVarDivSucc
            End Get
        End Property

        ''' <summary>
        ''' AltVarDim and TotVarDim are stored columns, apart from the coded slots, like their
        ''' increase-side counterparts.
        ''' </summary>
        Public ReadOnly Property AltVarDimColumn() As DataColumn
            Get
                Return Me.dcAltVarDim
            End Get
        End Property

        Public ReadOnly Property TotVarDimColumn() As DataColumn
            Get
                Return Me.dcTotVarDim
            End Get
        End Property

        ''' <summary>
        ''' ValprodVar is a column distinct from Valoreprod and from ValoreProdNetta. The three are
        ''' not aliases.
        ''' </summary>
        Public ReadOnly Property ValprodVarColumn() As DataColumn
            Get
                Return Me.dcValprodVar
            End Get
        End Property

        Public ReadOnly Property ReddimpDetforfColumn() As DataColumn
            Get
                Return Me.dcReddimpDetforf
            End Get
        End Property

        Public ReadOnly Property RetCompAltSommeColumn() As DataColumn
            Get
                Return Me.dcRetCompAltSomme
            End Get
        End Property

        Public ReadOnly Property IntPassiviColumn() As DataColumn
            Get
                Return Me.dcIntPassivi
            End Get
        End Property

        Public ReadOnly Property ValprodForfColumn() As DataColumn
            Get
                Return Me.dcValprodForf
            End Get
        End Property

        ''' <summary>
        ''' CorrAgr, AcqxProd and ValProdAgr appear twice, once with suffix M1 and once with M2.
        ''' That gives six columns in two parallel triples, and both triples list their fields in
        ''' the same order.
        ''' </summary>
        Public ReadOnly Property CorrAgrM1Column() As DataColumn
            Get
                Return Me.dcCorrAgrM1
            End Get
        End Property

        Public ReadOnly Property AcqxProdM1Column() As DataColumn
            Get
                Return Me.dcAcqxProdM1
            End Get
        End Property

        Public ReadOnly Property ValProdAgrM1Column() As DataColumn
            Get
                Return Me.dcValProdAgrM1
            End Get
        End Property

        Public ReadOnly Property CorrAgrM2Column() As DataColumn
            Get
                Return Me.dcCorrAgrM2
            End Get
        End Property

        Public ReadOnly Property AcqxProdM2Column() As DataColumn
            Get
                Return Me.dcAcqxProdM2
            End Get
        End Property

        Public ReadOnly Property ValProdAgrM2Column() As DataColumn
            Get
                Return Me.dcValProdAgrM2
            End Get
        End Property

        ''' <summary>
        ''' CompProfArtc1 and CompProfArtc2 are separate columns with RettCompensi placed between
        ''' them. Order here does not group by suffix.
        ''' </summary>
        Public ReadOnly Property CompProfArtc1Column() As DataColumn
            Get
                Return Me.dcCompProfArtc1
            End Get
        End Property

        Public ReadOnly Property RettCompensiColumn() As DataColumn
            Get
                Return Me.dcRettCompensi
            End Get
        End Property

        Public ReadOnly Property CompProfArtc2Column() As DataColumn
            Get
                Return Me.dcCompProfArtc2
            End Get
        End Property

        ''' <summary>
        ''' CostiAttEsRE, CostiAttEsRettc1 and CostiAttEs are three separate columns.
        ''' </summary>
        Public ReadOnly Property CostiAttEsREColumn() As DataColumn
            Get
                Return Me.dcCostiAttEsRE
            End Get
        End Property

        Public ReadOnly Property CostiAttEsRettc1Column() As DataColumn
            Get
                Return Me.dcCostiAttEsRettc1
            End Get
        End Property

        Public ReadOnly Property CostiAttEsColumn() As DataColumn
            Get
                Return Me.dcCostiAttEs
            End Get
        End Property

        Public ReadOnly Property ValProdArtiColumn() As DataColumn
            Get
                Return Me.dcValProdArti
            End Get
        End Property

        ''' <summary>
        ''' This is a grid of S1 to S5 by C1 to C3, plus an extra S4MII row placed between S4 and
        ''' S5. That gives 5 × 3 + 3 = 18 columns. Code that walks S1 to S5 by number will skip the
        ''' three S4MII columns.
        ''' </summary>
        Public ReadOnly Property ValProdS1C1Column() As DataColumn
            Get
                Return Me.dcValProdS1C1
            End Get
        End Property

        Public ReadOnly Property ValProdS1C2Column() As DataColumn
            Get
                Return Me.dcValProdS1C2
            End Get
        End Property

        Public ReadOnly Property ValProdS1C3Column() As DataColumn
            Get
                Return Me.dcValProdS1C3
            End Get
        End Property

        Public ReadOnly Property ValProdS2C1Column() As DataColumn
            Get
                Return Me.dcValProdS2C1
            End Get
        End Property

        Public ReadOnly Property ValProdS2C2Column() As DataColumn
            Get
                Return Me.dcValProdS2C2
            End Get
        End Property

        Public ReadOnly Property ValProdS2C3Column() As DataColumn
            Get
                Return Me.dcValProdS2C3
            End Get
        End Property

        Public ReadOnly Property ValProdS3C1Column() As DataColumn
            Get
                Return Me.dcValProdS3C1
            End Get
        End Property

        Public ReadOnly Property ValProdS3C2Column() As DataColumn
            Get
                Return Me.dcValProdS3C2
            End Get
        End Property

        Public ReadOnly Property ValProdS3C3Column() As DataColumn
            Get
                Return Me.dcValProdS3C3
            End Get
        End Property

        Public ReadOnly Property ValProdS4C1Column() As DataColumn
            Get
                Return Me.dcValProdS4C1
            End Get
        End Property

        Public ReadOnly Property ValProdS4C2Column() As DataColumn
            Get
                Return Me.dcValProdS4C2
            End Get
        End Property

        Public ReadOnly Property ValProdS4C3Column() As DataColumn
            Get
                Return Me.dcValProdS4C3
            End Get
        End Property

        Public ReadOnly Property ValProdS4MIIC1Column() As DataColumn
            Get
                Return Me.dcValProdS4MIIC1
            End Get
        End Property

        Public ReadOnly Property ValProdS4MIIC2Column() As DataColumn
            Get
                Return Me.dcValProdS4MIIC2
            End Get
        End Property

        Public ReadOnly Property ValProdS4MIIC3Column() As DataColumn
            Get
                Return Me.dcValProdS4MIIC3
            End Get
        End Property

        Public ReadOnly Property ValProdS5C1Column() As DataColumn
            Get
                Return Me.dcValProdS5C1
            End Get
        End Property

        Public ReadOnly Property ValProdS5C2Column() As DataColumn
            Get
                Return Me.dcValProdS5C2
            End Get
        End Property

        Public ReadOnly Property ValProdS5C3Column() As DataColumn
            Get
                Return Me.dcValProdS5C3
            End Get
        End Property

        ''' <summary>
        ''' TotValProdNetc_3 is stored apart from the ValProd grid. This table does not derive it
        ''' from the grid.
        ''' </summary>
        Public ReadOnly Property TotValProdNetc_3Column() As DataColumn
            Get
                Return Me.dcTotValProdNetc_3
            End Get
        End Property

        Public ReadOnly Property DedArt11C1LettAColumn() As DataColumn
            Get
                Return Me.dcDedArt11C1LettA
            End Get
        End Property

        Public ReadOnly Property DedArt11c_4BisColumn() As DataColumn
            Get
                Return Me.dcDedArt11c_4Bis
            End Get
        End Property

        ''' <summary>
        ''' DedCosResPersDip and DedCosRes (further down) are distinct columns.
        ''' </summary>
        Public ReadOnly Property DedCosResPersDipColumn() As DataColumn
            Get
                Return Me.dcDedCosResPersDip
            End Get
        End Property

        Public ReadOnly Property DeduzRicercatoriColumn() As DataColumn
            Get
                Return Me.dcDeduzRicercatori
            End Get
        End Property

        Public ReadOnly Property DedContrConsColumn() As DataColumn
            Get
                Return Me.dcDedContrCons
            End Get
        End Property

        ''' <summary>
        ''' FlagIC66IS5 and GiorniIC66IS5 are a pair kept with the deductions. They are separate
        ''' from the IS5Posit and IS5c2 columns further down.
        ''' </summary>
        Public ReadOnly Property FlagIC66IS5Column() As DataColumn
            Get
                Return Me.dcFlagIC66IS5
            End Get
        End Property

        Public ReadOnly Property GiorniIC66IS5Column() As DataColumn
            Get
                Return Me.dcGiorniIC66IS5
            End Get
        End Property

        Public ReadOnly Property UltDeduzioneColumn() As DataColumn
            Get
                Return Me.dcUltDeduzione
            End Get
        End Property

        ''' <summary>
        ''' UltDeduzione and UltDedEsclGEIE are two columns. Changing one does not update the other.
        ''' </summary>
        Public ReadOnly Property UltDedEsclGEIEColumn() As DataColumn
            Get
                Return Me.dcUltDedEsclGEIE
            End Get
        End Property

        Public ReadOnly Property ValoreProdNettaColumn() As DataColumn
            Get
                Return Me.dcValoreProdNetta
            End Get
        End Property

        ''' <summary>
        ''' ValProdNettaPrec and ValProdNettaCorr are a Prec/Corr pair. The pairing is not uniform
        ''' below: CostiPrecBis and CostiLavAssPrec have no Corr partner, and both OneriFinPrecBis
        ''' and OneriFinPrec lack one as well.
        ''' </summary>
        Public ReadOnly Property ValProdNettaPrecColumn() As DataColumn
            Get
                Return Me.dcValProdNettaPrec
            End Get
        End Property

        Public ReadOnly Property ValProdNettaCorrColumn() As DataColumn
            Get
                Return Me.dcValProdNettaCorr
            End Get
        End Property

        Public ReadOnly Property CostiPrecBisColumn() As DataColumn
            Get
                Return Me.dcCostiPrecBis
            End Get
        End Property

        Public ReadOnly Property CostiLavAssPrecColumn() As DataColumn
            Get
                Return Me.dcCostiLavAssPrec
            End Get
        End Property

        ''' <summary>
        ''' The DedSpett pairs are numbered 1, 6, 8, 7, in that declaration order. Declaration order
        ''' does not follow the number, so do not rely on position to find a pair.
        ''' </summary>
        Public ReadOnly Property DedSpettPrec1Column() As DataColumn
            Get
                Return Me.dcDedSpettPrec1
            End Get
        End Property

        Public ReadOnly Property DedSpettCorr1Column() As DataColumn
            Get
                Return Me.dcDedSpettCorr1
            End Get
        End Property

        Public ReadOnly Property DedSpettPrec6Column() As DataColumn
            Get
                Return Me.dcDedSpettPrec6
            End Get
        End Property

        Public ReadOnly Property DedSpettCorr6Column() As DataColumn
            Get
                Return Me.dcDedSpettCorr6
            End Get
        End Property

        Public ReadOnly Property DedSpettPrec8Column() As DataColumn
            Get
                Return Me.dcDedSpettPrec8
            End Get
        End Property

        Public ReadOnly Property DedSpettCorr8Column() As DataColumn
            Get
                Return Me.dcDedSpettCorr8
            End Get
        End Property

        Public ReadOnly Property DedSpettPrec7Column() As DataColumn
            Get
                Return Me.dcDedSpettPrec7
            End Get
        End Property

        Public ReadOnly Property DedSpettCorr7Column() As DataColumn
            Get
                Return Me.dcDedSpettCorr7
            End Get
        End Property

        ''' <summary>
        ''' CostiLavAssPrecBis and CostiLavAssCorrBis form a complete Prec/Corr pair.
        ''' CostiLavAssPrec above is a different column with no partner.
        ''' </summary>
        Public ReadOnly Property CostiLavAssPrecBisColumn() As DataColumn
            Get
                Return Me.dcCostiLavAssPrecBis
            End Get
        End Property

        Public ReadOnly Property CostiLavAssCorrBisColumn() As DataColumn
            Get
                Return Me.dcCostiLavAssCorrBis
            End Get
        End Property

        Public ReadOnly Property OneriFinPrecBisColumn() As DataColumn
            Get
                Return Me.dcOneriFinPrecBis
            End Get
        End Property

        Public ReadOnly Property OneriFinPrecColumn() As DataColumn
            Get
                Return Me.dcOneriFinPrec
            End Get
        End Property

        ''' <summary>
        ''' QuoCostEsPrec and QuoCostEsCorr are a complete Prec/Corr pair.
        ''' </summary>
        Public ReadOnly Property QuoCostEsPrecColumn() As DataColumn
            Get
                Return Me.dcQuoCostEsPrec
            End Get
        End Property

        Public ReadOnly Property QuoCostEsCorrColumn() As DataColumn
            Get
                Return Me.dcQuoCostEsCorr
            End Get
        End Property

        Public ReadOnly Property IRAPDovCorrColumn() As DataColumn
            Get
                Return Me.dcIRAPDovCorr
            End Get
        End Property

        ''' <summary>
        ''' AccVerLordo_Flag and AccVerLordo are two columns, a flag beside bridator amount. Each is read
        ''' and written on bridator own.
        ''' </summary>
        Public ReadOnly Property AccVerLordo_FlagColumn() As DataColumn
            Get
                Return Me.dcAccVerLordo_Flag
            End Get
        End Property

        Public ReadOnly Property AccVerLordoColumn() As DataColumn
            Get
                Return Me.dcAccVerLordo
            End Get
        End Property

        Public ReadOnly Property DovutoIrapIRPrecColumn() As DataColumn
            Get
                Return Me.dcDovutoIrapIRPrec
            End Get
        End Property

        Public ReadOnly Property SaldoIrapPrecColumn() As DataColumn
            Get
                Return Me.dcSaldoIrapPrec
            End Get
        End Property

        ''' <summary>
        ''' SalIRAPRavv and AccVerRavv are separate columns. Neither is derived from SaldoIrapPrec
        ''' or AccVerLordo within this table.
        ''' </summary>
        Public ReadOnly Property SalIRAPRavvColumn() As DataColumn
            Get
                Return Me.dcSalIRAPRavv
            End Get
        End Property

        Public ReadOnly Property AccVerRavvColumn() As DataColumn
            Get
                Return Me.dcAccVerRavv
            End Get
        End Property

        Public ReadOnly Property OpzDedIRAPColumn() As DataColumn
            Get
                Return Me.dcOpzDedIRAP
            End Get
        End Property

        Public ReadOnly Property DedCod12Column() As DataColumn
            Get
                Return Me.dcDedCod12
            End Get
        End Property

        Public ReadOnly Property DedCod33Column() As DataColumn
            Get
                Return Me.dcDedCod33
            End Get
        End Property

        Public ReadOnly Property RipContrAssiColumn() As DataColumn
            Get
                Return Me.dcRipContrAssi
            End Get
        End Property

        ''' <summary>
        ''' The IS columns are IS1c2, IS4DiCuiAdd, IS4c3, IS5Posit, IS5c2, IS8 and IS9. IS2, IS3,
        ''' IS6 and IS7 do not exist, and LavStag and DedCosRes are placed between IS5c2 and IS8.
        ''' Code that builds these names from a number must skip the missing ones.
        ''' </summary>
        Public ReadOnly Property IS1c2Column() As DataColumn
            Get
                Return Me.dcIS1c2
            End Get
        End Property

        Public ReadOnly Property IS4DiCuiAddColumn() As DataColumn
            Get
                Return Me.dcIS4DiCuiAdd
            End Get
        End Property

        Public ReadOnly Property IS4c3Column() As DataColumn
            Get
                Return Me.dcIS4c3
            End Get
        End Property

        Public ReadOnly Property IS5PositColumn() As DataColumn
            Get
                Return Me.dcIS5Posit
            End Get
        End Property

        Public ReadOnly Property IS5c2Column() As DataColumn
            Get
                Return Me.dcIS5c2
            End Get
        End Property

        Public ReadOnly Property LavStagColumn() As DataColumn
            Get
                Return Me.dcLavStag
            End Get
        End Property

        ''' <summary>
        ''' DedCosRes and DedCosResPersDip are different columns.
        ''' </summary>
        Public ReadOnly Property DedCosResColumn() As DataColumn
            Get
                Return Me.dcDedCosRes
            End Get
        End Property

        Public ReadOnly Property IS8Column() As DataColumn
            Get
                Return Me.dcIS8
            End Get
        End Property

        Public ReadOnly Property IS9Column() As DataColumn
            Get
                Return Me.dcIS9
            End Get
        End Property


    End Class

End Class
