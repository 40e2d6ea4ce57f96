Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Builds the full column set of _750_040DataTable: several hundred typed columns, each
        ''' added in a fixed order, then the key constraint. Column ordinals follow the order of the
        ''' Add calls. Inserting a column in the middle therefore shifts every later ordinal and
        ''' changes the element order that WriteXml produces. Columns.Add rejects a name already
        ''' present with DuplicateNameException, so running this method again on a table that is
        ''' already built fails on the first column. Each dc field ends up pointing at the column
        ''' object just added, so a field and bridator column name have to be changed together.
        ''' </summary>
        Private Sub InitClass()
            ' No column is given an expression (the third argument is Nothing) or a DefaultValue.
            ' Every value in a new row therefore starts as DBNull, not zero and not an empty
            ' string, and code that sums or compares these values must allow for that. Columns
            ' such as TotCompPos, TotVarAumento or TotVarDim are plain stored values, and the
            ' table never recalculates them from other columns. MappingType.Element writes each
            ' column as an XML element named after the column when the table is saved or loaded as
            ' XML. Renaming a column therefore changes the XML shape as well as lookups by name.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' A MaxLength of 1 lets this column hold a single character. Assigning a longer string
            ' throws ArgumentException instead of cutting the string down. Some flags in this
            ' table are one-character text and others, such as FlagIS35, FlagEsonero and
            ' AccVerLordo_Flag, are Int16. A test written for one kind does not carry over to the
            ' other.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            ' This is text of at most six characters. The column checks length only, so sorting
            ' and comparison are by string and no other check is made on the content.
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            ' This is text of at most four characters, and length is the only thing the column
            ' checks.
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            ' FlagEdit is one-character text, like FLAG above it, and it is subject to the same
            ' length check.
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            ' This column is part of the enforced key, so once the constraint is in place a row
            ' without a value here cannot be added. The four-character limit is checked when the
            ' value is assigned, and an over-long string is rejected, not truncated.
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry is only a marker in ExtendedProperties, and ADO.NET does nothing with
            ' it by itself. The key the table actually enforces is the constraint at the end of
            ' this method. Only ChiavePadre and ChiaveCustom carry the marker, while the enforced
            ' key also includes Sys_NumArc. Anything that builds a key from the marker therefore
            ' finds two columns where the constraint has three. The collection rejects a second
            ' "PK" on the same column, so the marker can be added only once per column.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            ' This carries the same marker as ChiavePadre, and the two markers should be kept in
            ' step if the key ever changes. The limit is three characters, and a longer value is
            ' refused when it is assigned.
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            ' ForzaQuadro and QuadroChiuso are one-character text. Nothing in the table links them
            ' to each other or to Quadro further down, which is Int16.
            dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcForzaQuadro.MaxLength = 1
            MyBase.Columns.Add(dcForzaQuadro)
            dcQuadroChiuso = New DataColumn("QuadroChiuso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcQuadroChiuso.MaxLength = 1
            MyBase.Columns.Add(dcQuadroChiuso)
            ' Int16 columns accept values from -32768 to 32767. A value outside that range, such
            ' as 40000, is rejected with an exception when assigned and does not wrap around. The
            ' same limit applies to every Int16 column below, including the NumMod and NumGG
            ' columns.
            dcTipoIns = New DataColumn("TipoIns", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoIns)
            ' ProvenienzaISI and Calc_Q are Int16, so they hold small whole numbers, not
            ' one-character text like the flags above.
            dcProvenienzaISI = New DataColumn("ProvenienzaISI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvenienzaISI)
            dcCalc_Q = New DataColumn("Calc_Q", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_Q)
            ' The numeric amounts in this table are Int64 and store whole numbers only, so a
            ' fractional part does not survive assignment and any rounding has to happen before
            ' the value is written. The only columns that keep a fraction are the Decimal ones:
            ' QuoCostEsPrec, QuoCostEsCorr, IntAiuto, IAccDovIR, IAccVerIR, IIAccDovIR and
            ' IIAccVerIR.
            dcMagRicSts = New DataColumn("MagRicSts", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMagRicSts)
            dcMaggComp = New DataColumn("MaggComp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggComp)
            dcSemplif = New DataColumn("Semplif", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSemplif.MaxLength = 1
            MyBase.Columns.Add(dcSemplif)
            ' Ricart85Man and Ricart85IRAP are two independent Int64 columns.
            dcRicart85Man = New DataColumn("Ricart85Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRicart85Man)
            dcRicart85IRAP = New DataColumn("Ricart85IRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRicart85IRAP)
            dcVarRimFinIRAP = New DataColumn("VarRimFinIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarRimFinIRAP)
            ' ContErLeggeIRAP_RG and ContErLeggeIRAP are separate columns, and a value in one is
            ' never reflected in the other.
            dcContErLeggeIRAP_RG = New DataColumn("ContErLeggeIRAP_RG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContErLeggeIRAP_RG)
            dcContErLeggeIRAP = New DataColumn("ContErLeggeIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContErLeggeIRAP)
            dcTotCompPosIRAP = New DataColumn("TotCompPosIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCompPosIRAP)
            dcCostMatPrimeIRAP = New DataColumn("CostMatPrimeIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostMatPrimeIRAP)
            ' This is the first of three numbered slots. NumGGIta, NumGGEst, SpeTrasCorr,
            ' TotCostiTras and DedTrasferte each take slots 1 to 3, and the same fifteen-column
            ' shape appears again for the VarAum and VarDim suffixes. Adding a slot to one group
            ' does not add it to the others. The NumGG columns are Int16 and the other four kinds
            ' are Int64.
            dcNumGGItaIRAP1 = New DataColumn("NumGGItaIRAP1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaIRAP1)
            dcNumGGItaIRAP2 = New DataColumn("NumGGItaIRAP2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaIRAP2)
            dcNumGGItaIRAP3 = New DataColumn("NumGGItaIRAP3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaIRAP3)
            dcNumGGEstIRAP1 = New DataColumn("NumGGEstIRAP1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstIRAP1)
            dcNumGGEstIRAP2 = New DataColumn("NumGGEstIRAP2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstIRAP2)
            dcNumGGEstIRAP3 = New DataColumn("NumGGEstIRAP3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstIRAP3)
            dcSpeTrasCorrIRAP1 = New DataColumn("SpeTrasCorrIRAP1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrIRAP1)
            dcSpeTrasCorrIRAP2 = New DataColumn("SpeTrasCorrIRAP2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrIRAP2)
            dcSpeTrasCorrIRAP3 = New DataColumn("SpeTrasCorrIRAP3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrIRAP3)
            dcTotCostiTrasIRAP1 = New DataColumn("TotCostiTrasIRAP1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasIRAP1)
            dcTotCostiTrasIRAP2 = New DataColumn("TotCostiTrasIRAP2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasIRAP2)
            dcTotCostiTrasIRAP3 = New DataColumn("TotCostiTrasIRAP3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasIRAP3)
            dcDedTrasferteIRAP1 = New DataColumn("DedTrasferteIRAP1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteIRAP1)
            dcDedTrasferteIRAP2 = New DataColumn("DedTrasferteIRAP2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteIRAP2)
            dcDedTrasferteIRAP3 = New DataColumn("DedTrasferteIRAP3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteIRAP3)
            dcCostiServIRAP = New DataColumn("CostiServIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServIRAP)
            dcAmmStruMatIRAP = New DataColumn("AmmStruMatIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmStruMatIRAP)
            dcAmmStruImmIRAP = New DataColumn("AmmStruImmIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmStruImmIRAP)
            dcCanLocBeniStruIRAP = New DataColumn("CanLocBeniStruIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCanLocBeniStruIRAP)
            dcDetasSism = New DataColumn("DetasSism", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDetasSism)
            dcDetasCOVID = New DataColumn("DetasCOVID", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDetasCOVID)
            dcTotCompNegIRAP = New DataColumn("TotCompNegIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCompNegIRAP)
            dcQuoValProdAgri = New DataColumn("QuoValProdAgri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuoValProdAgri)
            dcValoreprod = New DataColumn("Valoreprod", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValoreprod)
            ' DisattivaRip through RinnIrapBil are seven one-character text columns. Each accepts
            ' any single character or DBNull, because the column checks only the length.
            dcDisattivaRip = New DataColumn("DisattivaRip", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDisattivaRip.MaxLength = 1
            MyBase.Columns.Add(dcDisattivaRip)
            dcFlagNoRe = New DataColumn("FlagNoRe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagNoRe.MaxLength = 1
            MyBase.Columns.Add(dcFlagNoRe)
            dcNoPresenta = New DataColumn("NoPresenta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNoPresenta.MaxLength = 1
            MyBase.Columns.Add(dcNoPresenta)
            dcSoggAgrDedNoMagg = New DataColumn("SoggAgrDedNoMagg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSoggAgrDedNoMagg.MaxLength = 1
            MyBase.Columns.Add(dcSoggAgrDedNoMagg)
            dcDirittoCam = New DataColumn("DirittoCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDirittoCam.MaxLength = 1
            MyBase.Columns.Add(dcDirittoCam)
            dcIrapPerIres = New DataColumn("IrapPerIres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIrapPerIres.MaxLength = 1
            MyBase.Columns.Add(dcIrapPerIres)
            dcRinnIrapBil = New DataColumn("RinnIrapBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRinnIrapBil.MaxLength = 1
            MyBase.Columns.Add(dcRinnIrapBil)
            ' AnnoOpzArt5bis is Int16, while Anno further down is text of up to four characters.
            ' Comparing the two needs a conversion on one side, because an Int16 is never equal to
            ' a string value in a DataRow.
            dcAnnoOpzArt5bis = New DataColumn("AnnoOpzArt5bis", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoOpzArt5bis)
            dcRicvprestIRAP = New DataColumn("RicvprestIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRicvprestIRAP)
            dcVarRimLavIRAP = New DataColumn("VarRimLavIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarRimLavIRAP)
            dcVarCorsoLavIRAP = New DataColumn("VarCorsoLavIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarCorsoLavIRAP)
            dcIncrImmLavintIRAP = New DataColumn("IncrImmLavintIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIncrImmLavintIRAP)
            dcAltriRicProvIRAP = New DataColumn("AltriRicProvIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltriRicProvIRAP)
            dcIntAProvAssIRAP = New DataColumn("IntAProvAssIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntAProvAssIRAP)
            ' TotCompPos is a separate column from TotCompPosIRAP above. Both are stored values,
            ' and nothing in the table keeps them equal.
            dcTotCompPos = New DataColumn("TotCompPos", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCompPos)
            dcCostMatPrimeIndIRAP = New DataColumn("CostMatPrimeIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostMatPrimeIndIRAP)
            dcCostiServiziIndIRAP = New DataColumn("CostiServiziIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServiziIndIRAP)
            dcCosBeniTerziIndIRAP = New DataColumn("CosBeniTerziIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCosBeniTerziIndIRAP)
            dcAmmImmImmIndIRAP = New DataColumn("AmmImmImmIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmImmImmIndIRAP)
            dcAmmImmMatIndIRAP = New DataColumn("AmmImmMatIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmImmMatIndIRAP)
            dcVarMatPriIndIRAP = New DataColumn("VarMatPriIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarMatPriIndIRAP)
            dcOneriDivGestIRAP = New DataColumn("OneriDivGestIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOneriDivGestIRAP)
            dcIntPOnIRAP = New DataColumn("IntPOnIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntPOnIRAP)
            ' TotCompNeg is likewise separate from TotCompNegIRAP, and the two can hold different
            ' values.
            dcTotCompNeg = New DataColumn("TotCompNeg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCompNeg)
            dcCostiart11c1lB = New DataColumn("Costiart11c1lB", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiart11c1lB)
            dcQuotaIntLeas = New DataColumn("QuotaIntLeas", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuotaIntLeas)
            dcSvalPerdCrediti = New DataColumn("SvalPerdCrediti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSvalPerdCrediti)
            dcICI = New DataColumn("ICI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcICI)
            dcAmmIndMarAvv = New DataColumn("AmmIndMarAvv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmIndMarAvv)
            dcInteressiPassInd = New DataColumn("InteressiPassInd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcInteressiPassInd)
            ' VarAumIASIFRSc1 and VarAumIASIFRS are two independent Int64 columns, and the table
            ' does not relate one to the other.
            dcVarAumIASIFRSc1 = New DataColumn("VarAumIASIFRSc1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarAumIASIFRSc1)
            dcVarAumIASIFRS = New DataColumn("VarAumIASIFRS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarAumIASIFRS)
            ' This repeats the three-slot shape of the IRAP block under the VarAum suffix, with
            ' the same types and the same order, so code that walks one block by offset can walk
            ' this one the same way.
            dcNumGGItaVarAum1 = New DataColumn("NumGGItaVarAum1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarAum1)
            dcNumGGItaVarAum2 = New DataColumn("NumGGItaVarAum2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarAum2)
            dcNumGGItaVarAum3 = New DataColumn("NumGGItaVarAum3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarAum3)
            dcNumGGEstVarAum1 = New DataColumn("NumGGEstVarAum1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarAum1)
            dcNumGGEstVarAum2 = New DataColumn("NumGGEstVarAum2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarAum2)
            dcNumGGEstVarAum3 = New DataColumn("NumGGEstVarAum3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarAum3)
            dcSpeTrasCorrVarAum1 = New DataColumn("SpeTrasCorrVarAum1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarAum1)
            dcSpeTrasCorrVarAum2 = New DataColumn("SpeTrasCorrVarAum2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarAum2)
            dcSpeTrasCorrVarAum3 = New DataColumn("SpeTrasCorrVarAum3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarAum3)
            dcTotCostiTrasVarAum1 = New DataColumn("TotCostiTrasVarAum1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarAum1)
            dcTotCostiTrasVarAum2 = New DataColumn("TotCostiTrasVarAum2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarAum2)
            dcTotCostiTrasVarAum3 = New DataColumn("TotCostiTrasVarAum3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarAum3)
            dcDedTrasferteVarAum1 = New DataColumn("DedTrasferteVarAum1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarAum1)
            dcDedTrasferteVarAum2 = New DataColumn("DedTrasferteVarAum2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarAum2)
            dcDedTrasferteVarAum3 = New DataColumn("DedTrasferteVarAum3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarAum3)
            dcDed99AumAutot = New DataColumn("Ded99AumAutot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDed99AumAutot)
            dcDed99AumDiv = New DataColumn("Ded99AumDiv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDed99AumDiv)
            ' Each two-character CodNAltVarAum is followed by the amount that belongs with it. The
            ' pairing exists only through position and the number in the name, and nothing in the
            ' table links the two columns. Not every code has an ImpN partner: Cod2 is followed by
            ' AltVarAumISA, Cod3 by AltVarAumAdStudi and Cod99 by AltVarAumDivSucc. The numbers
            ' used are 1 to 6, 11, 14 and 99, so the slots are not continuous and cannot be
            ' reached by counting from 1 to N.
            dcCod1AltVarAum = New DataColumn("Cod1AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod1AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod1AltVarAum)
            dcImp1AltVarAum = New DataColumn("Imp1AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp1AltVarAum)
            dcCod2AltVarAum = New DataColumn("Cod2AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod2AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod2AltVarAum)
            dcAltVarAumISA = New DataColumn("AltVarAumISA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarAumISA)
            dcCod3AltVarAum = New DataColumn("Cod3AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod3AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod3AltVarAum)
            dcAltVarAumAdStudi = New DataColumn("AltVarAumAdStudi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarAumAdStudi)
            dcCod4AltVarAum = New DataColumn("Cod4AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod4AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod4AltVarAum)
            dcImp4AltVarAum = New DataColumn("Imp4AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp4AltVarAum)
            dcCod5AltVarAum = New DataColumn("Cod5AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod5AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod5AltVarAum)
            dcImp5AltVarAum = New DataColumn("Imp5AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp5AltVarAum)
            dcCod6AltVarAum = New DataColumn("Cod6AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod6AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod6AltVarAum)
            dcImp6AltVarAum = New DataColumn("Imp6AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp6AltVarAum)
            dcCod11AltVarAum = New DataColumn("Cod11AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod11AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod11AltVarAum)
            dcImp11AltVarAum = New DataColumn("Imp11AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp11AltVarAum)
            dcCod14AltVarAum = New DataColumn("Cod14AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod14AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod14AltVarAum)
            dcImp14AltVarAum = New DataColumn("Imp14AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp14AltVarAum)
            dcCod99AltVarAum = New DataColumn("Cod99AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod99AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod99AltVarAum)
            dcAltVarAumDivSucc = New DataColumn("AltVarAumDivSucc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarAumDivSucc)
            dcAltVarAum = New DataColumn("AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarAum)
            dcTotVarAumento = New DataColumn("TotVarAumento", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotVarAumento)
            dcAmmMarchiAvv = New DataColumn("AmmMarchiAvv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmMarchiAvv)
            dcUtilFndRiscOnDed = New DataColumn("UtilFndRiscOnDed", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUtilFndRiscOnDed)
            ' The same holds for VarDimIASIFRSc1 and VarDimIASIFRS on the VarDim side.
            dcVarDimIASIFRSc1 = New DataColumn("VarDimIASIFRSc1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarDimIASIFRSc1)
            dcVarDimIASIFRS = New DataColumn("VarDimIASIFRS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarDimIASIFRS)
            ' This is the third copy of the three-slot shape, under the VarDim suffix. All three
            ' copies must change together if code treats them as parallel.
            dcNumGGItaVarDim1 = New DataColumn("NumGGItaVarDim1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarDim1)
            dcNumGGItaVarDim2 = New DataColumn("NumGGItaVarDim2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarDim2)
            dcNumGGItaVarDim3 = New DataColumn("NumGGItaVarDim3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarDim3)
            dcNumGGEstVarDim1 = New DataColumn("NumGGEstVarDim1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarDim1)
            dcNumGGEstVarDim2 = New DataColumn("NumGGEstVarDim2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarDim2)
            dcNumGGEstVarDim3 = New DataColumn("NumGGEstVarDim3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarDim3)
            dcSpeTrasCorrVarDim1 = New DataColumn("SpeTrasCorrVarDim1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarDim1)
            dcSpeTrasCorrVarDim2 = New DataColumn("SpeTrasCorrVarDim2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarDim2)
            dcSpeTrasCorrVarDim3 = New DataColumn("SpeTrasCorrVarDim3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarDim3)
            dcTotCostiTrasVarDim1 = New DataColumn("TotCostiTrasVarDim1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarDim1)
            dcTotCostiTrasVarDim2 = New DataColumn("TotCostiTrasVarDim2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarDim2)
            dcTotCostiTrasVarDim3 = New DataColumn("TotCostiTrasVarDim3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarDim3)
            dcDedTrasferteVarDim1 = New DataColumn("DedTrasferteVarDim1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarDim1)
            dcDedTrasferteVarDim2 = New DataColumn("DedTrasferteVarDim2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarDim2)
            dcDedTrasferteVarDim3 = New DataColumn("DedTrasferteVarDim3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarDim3)
            ' The AltVarDim list starts at Cod2, and there is no Cod1AltVarDim. The numbers used
            ' here are 2 to 10, 12, 13, 15, 16, 19 and 99, with 11 added further down. The same
            ' number does not mean the same slot in both lists: AltVarAum has 1, 11 and 14, while
            ' AltVarDim has 7 to 10, 12 and 13.
            dcCod2AltVarDim = New DataColumn("Cod2AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod2AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod2AltVarDim)
            dcImp2AltVarDim = New DataColumn("Imp2AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp2AltVarDim)
            dcCod3AltVarDim = New DataColumn("Cod3AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod3AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod3AltVarDim)
            dcImp3AltVarDim = New DataColumn("Imp3AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp3AltVarDim)
            dcCod4AltVarDim = New DataColumn("Cod4AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod4AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod4AltVarDim)
            dcImp4AltVarDim = New DataColumn("Imp4AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp4AltVarDim)
            dcCod5AltVarDim = New DataColumn("Cod5AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod5AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod5AltVarDim)
            ' This Int16 column sits between Cod5AltVarDim and Imp5AltVarDim. Slot 5 of the
            ' AltVarDim list is the only code and amount pair in either list with a third column
            ' beside it, so code that treats every slot as exactly two columns misreads this one.
            dcFlagImp5VarDim = New DataColumn("FlagImp5VarDim", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagImp5VarDim)
            dcImp5AltVarDim = New DataColumn("Imp5AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp5AltVarDim)
            dcCod6AltVarDim = New DataColumn("Cod6AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod6AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod6AltVarDim)
            dcImp6AltVarDim = New DataColumn("Imp6AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp6AltVarDim)
            dcCod7AltVarDim = New DataColumn("Cod7AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod7AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod7AltVarDim)
            dcImp7AltVarDim = New DataColumn("Imp7AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp7AltVarDim)
            dcCod8AltVarDim = New DataColumn("Cod8AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod8AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod8AltVarDim)
            dcImp8AltVarDim = New DataColumn("Imp8AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp8AltVarDim)
            dcCod9AltVarDim = New DataColumn("Cod9AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod9AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod9AltVarDim)
            dcImp9AltVarDim = New DataColumn("Imp9AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp9AltVarDim)
            dcCod10AltVarDim = New DataColumn("Cod10AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod10AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod10AltVarDim)
            dcImp10AltVarDim = New DataColumn("Imp10AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp10AltVarDim)
            dcCod12AltVarDim = New DataColumn("Cod12AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod12AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod12AltVarDim)
            dcImp12AltVarDim = New DataColumn("Imp12AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp12AltVarDim)
            dcCod13AltVarDim = New DataColumn("Cod13AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod13AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod13AltVarDim)
            dcImp13AltVarDim = New DataColumn("Imp13AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp13AltVarDim)
            dcCod15AltVarDim = New DataColumn("Cod15AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod15AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod15AltVarDim)
            dcImp15AltVarDim = New DataColumn("Imp15AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp15AltVarDim)
            dcCod16AltVarDim = New DataColumn("Cod16AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod16AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod16AltVarDim)
            dcImp16AltVarDim = New DataColumn("Imp16AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp16AltVarDim)
            dcCod19AltVarDim = New DataColumn("Cod19AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod19AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod19AltVarDim)
            dcImp19AltVarDim = New DataColumn("Imp19AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp19AltVarDim)
            ' Cod99AltVarDim has no Imp99AltVarDim partner. The columns that follow it are
            ' VarDivSucc, AltVarDim and TotVarDim, all Int64 and all stored independently.
            dcCod99AltVarDim = New DataColumn("Cod99AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod99AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod99AltVarDim)
            dcVarDivSucc = New DataColumn("VarDivSucc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarDivSucc)
            dcAltVarDim = New DataColumn("AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarDim)
            dcTotVarDim = New DataColumn("TotVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotVarDim)
            dcValprodVar = New DataColumn("ValprodVar", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValprodVar)
            dcReddimpDetforf = New DataColumn("ReddimpDetforf", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddimpDetforf)
            dcRetCompAltSomme = New DataColumn("RetCompAltSomme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRetCompAltSomme)
            dcIntPassivi = New DataColumn("IntPassivi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntPassivi)
            dcValprodForf = New DataColumn("ValprodForf", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValprodForf)
            ' CorrAgrM1, AcqxProdM1 and ValProdAgrM1 form one set of three, and the M2 columns
            ' repeat it. ValProdAgrM1 and ValProdAgrM2 are stored values, not computed from the
            ' other two.
            dcCorrAgrM1 = New DataColumn("CorrAgrM1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCorrAgrM1)
            dcAcqxProdM1 = New DataColumn("AcqxProdM1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcqxProdM1)
            dcValProdAgrM1 = New DataColumn("ValProdAgrM1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdAgrM1)
            dcCorrAgrM2 = New DataColumn("CorrAgrM2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCorrAgrM2)
            dcAcqxProdM2 = New DataColumn("AcqxProdM2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcqxProdM2)
            dcValProdAgrM2 = New DataColumn("ValProdAgrM2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdAgrM2)
            dcCompProfArtc1 = New DataColumn("CompProfArtc1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCompProfArtc1)
            dcRettCompensi = New DataColumn("RettCompensi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRettCompensi)
            dcCompProfArtc2 = New DataColumn("CompProfArtc2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCompProfArtc2)
            dcCostiAttEsRE = New DataColumn("CostiAttEsRE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiAttEsRE)
            dcCostiAttEsRettc1 = New DataColumn("CostiAttEsRettc1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiAttEsRettc1)
            dcCostiAttEs = New DataColumn("CostiAttEs", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiAttEs)
            dcValProdArti = New DataColumn("ValProdArti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdArti)
            ' ValProdS1C1 to ValProdS5C3 are five numbered sets of three, and an extra
            ' ValProdS4MII set of three follows S4. That makes 6 × 3 = 18 Int64 columns in this
            ' run. Code that loops S1 to S5 by name misses the S4MII set.
            dcValProdS1C1 = New DataColumn("ValProdS1C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS1C1)
            dcValProdS1C2 = New DataColumn("ValProdS1C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS1C2)
            dcValProdS1C3 = New DataColumn("ValProdS1C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS1C3)
            dcValProdS2C1 = New DataColumn("ValProdS2C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS2C1)
            dcValProdS2C2 = New DataColumn("ValProdS2C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS2C2)
            dcValProdS2C3 = New DataColumn("ValProdS2C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS2C3)
            dcValProdS3C1 = New DataColumn("ValProdS3C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS3C1)
            dcValProdS3C2 = New DataColumn("ValProdS3C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS3C2)
            dcValProdS3C3 = New DataColumn("ValProdS3C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS3C3)
            dcValProdS4C1 = New DataColumn("ValProdS4C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4C1)
            dcValProdS4C2 = New DataColumn("ValProdS4C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4C2)
            dcValProdS4C3 = New DataColumn("ValProdS4C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4C3)
            dcValProdS4MIIC1 = New DataColumn("ValProdS4MIIC1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4MIIC1)
            dcValProdS4MIIC2 = New DataColumn("ValProdS4MIIC2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4MIIC2)
            dcValProdS4MIIC3 = New DataColumn("ValProdS4MIIC3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4MIIC3)
            dcValProdS5C1 = New DataColumn("ValProdS5C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS5C1)
            dcValProdS5C2 = New DataColumn("ValProdS5C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS5C2)
            dcValProdS5C3 = New DataColumn("ValProdS5C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS5C3)
            dcTotValProdNetc_3 = New DataColumn("TotValProdNetc_3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotValProdNetc_3)
            dcDedArt11C1LettA = New DataColumn("DedArt11C1LettA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedArt11C1LettA)
            dcDedArt11c_4Bis = New DataColumn("DedArt11c_4Bis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedArt11c_4Bis)
            dcDedCosResPersDip = New DataColumn("DedCosResPersDip", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCosResPersDip)
            dcDeduzRicercatori = New DataColumn("DeduzRicercatori", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDeduzRicercatori)
            dcDedContrCons = New DataColumn("DedContrCons", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedContrCons)
            dcFlagIC66IS5 = New DataColumn("FlagIC66IS5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagIC66IS5)
            dcGiorniIC66IS5 = New DataColumn("GiorniIC66IS5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcGiorniIC66IS5)
            dcUltDeduzione = New DataColumn("UltDeduzione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDeduzione)
            dcUltDedEsclGEIE = New DataColumn("UltDedEsclGEIE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDedEsclGEIE)
            dcValoreProdNetta = New DataColumn("ValoreProdNetta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValoreProdNetta)
            dcValProdNettaPrec = New DataColumn("ValProdNettaPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdNettaPrec)
            dcValProdNettaCorr = New DataColumn("ValProdNettaCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdNettaCorr)
            dcCostiPrecBis = New DataColumn("CostiPrecBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiPrecBis)
            dcCostiLavAssPrec = New DataColumn("CostiLavAssPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiLavAssPrec)
            ' The DedSpettPrec and DedSpettCorr pairs are numbered 1, 6, 8 and 7, in that order.
            ' Their ordinals do not follow the numbers in their names.
            dcDedSpettPrec1 = New DataColumn("DedSpettPrec1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettPrec1)
            dcDedSpettCorr1 = New DataColumn("DedSpettCorr1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettCorr1)
            dcDedSpettPrec6 = New DataColumn("DedSpettPrec6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettPrec6)
            dcDedSpettCorr6 = New DataColumn("DedSpettCorr6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettCorr6)
            dcDedSpettPrec8 = New DataColumn("DedSpettPrec8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettPrec8)
            dcDedSpettCorr8 = New DataColumn("DedSpettCorr8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettCorr8)
            dcDedSpettPrec7 = New DataColumn("DedSpettPrec7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettPrec7)
            dcDedSpettCorr7 = New DataColumn("DedSpettCorr7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettCorr7)
            dcCostiLavAssPrecBis = New DataColumn("CostiLavAssPrecBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiLavAssPrecBis)
            dcCostiLavAssCorrBis = New DataColumn("CostiLavAssCorrBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiLavAssCorrBis)
            dcOneriFinPrecBis = New DataColumn("OneriFinPrecBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOneriFinPrecBis)
            dcOneriFinPrec = New DataColumn("OneriFinPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOneriFinPrec)
            ' A Decimal column without further settings stores the whole System.Decimal value, up
            ' to 28 or 29 significant digits. Any rounding to a fixed number of places must be
            ' done by the code that writes the value.
            dcQuoCostEsPrec = New DataColumn("QuoCostEsPrec", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuoCostEsPrec)
            dcQuoCostEsCorr = New DataColumn("QuoCostEsCorr", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuoCostEsCorr)
            dcIRAPDovCorr = New DataColumn("IRAPDovCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRAPDovCorr)
            ' AccVerLordo_Flag is Int16 and the amount after it is Int64. The flag is a value of
            ' bridator own, and nothing here ties it to the amount.
            dcAccVerLordo_Flag = New DataColumn("AccVerLordo_Flag", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAccVerLordo_Flag)
            dcAccVerLordo = New DataColumn("AccVerLordo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAccVerLordo)
            dcDovutoIrapIRPrec = New DataColumn("DovutoIrapIRPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDovutoIrapIRPrec)
            dcSaldoIrapPrec = New DataColumn("SaldoIrapPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSaldoIrapPrec)
            dcSalIRAPRavv = New DataColumn("SalIRAPRavv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalIRAPRavv)
            dcAccVerRavv = New DataColumn("AccVerRavv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAccVerRavv)
            dcOpzDedIRAP = New DataColumn("OpzDedIRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOpzDedIRAP)
            dcDedCod12 = New DataColumn("DedCod12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCod12)
            dcDedCod33 = New DataColumn("DedCod33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCod33)
            dcRipContrAssi = New DataColumn("RipContrAssi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipContrAssi)
            dcIS1c2 = New DataColumn("IS1c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS1c2)
            dcIS4DiCuiAdd = New DataColumn("IS4DiCuiAdd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS4DiCuiAdd)
            dcIS4c3 = New DataColumn("IS4c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS4c3)
            dcIS5Posit = New DataColumn("IS5Posit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS5Posit)
            dcIS5c2 = New DataColumn("IS5c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS5c2)
            dcLavStag = New DataColumn("LavStag", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcLavStag)
            dcDedCosRes = New DataColumn("DedCosRes", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCosRes)
            dcIS8 = New DataColumn("IS8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS8)
            dcIS9 = New DataColumn("IS9", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS9)
            dcIS10 = New DataColumn("IS10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS10)
            ' ISIICasPar is one-character text placed among Int64 IS columns. Code that reads this
            ' run of IS columns as numbers must skip it.
            dcISIICasPar = New DataColumn("ISIICasPar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcISIICasPar.MaxLength = 1
            MyBase.Columns.Add(dcISIICasPar)
            dcIS11c1 = New DataColumn("IS11c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS11c1)
            dcIS11c2 = New DataColumn("IS11c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS11c2)
            dcIS16 = New DataColumn("IS16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS16)
            dcIS17DaContab = New DataColumn("IS17DaContab", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS17DaContab)
            dcIS17 = New DataColumn("IS17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS17)
            dcIS18DaContab = New DataColumn("IS18DaContab", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS18DaContab)
            dcIS18 = New DataColumn("IS18", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS18)
            dcIS19calc = New DataColumn("IS19calc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS19calc)
            dcIS19 = New DataColumn("IS19", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS19)
            ' FlagEsonero is Int16 and Esonero is one-character text. They are separate columns of
            ' different types, and setting one leaves the other as it was. Esonero_Rid, further
            ' down, is a third column and is also text.
            dcFlagEsonero = New DataColumn("FlagEsonero", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagEsonero)
            dcEsonero = New DataColumn("Esonero", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEsonero.MaxLength = 1
            MyBase.Columns.Add(dcEsonero)
            dcIS20 = New DataColumn("IS20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS20)
            dcIS29 = New DataColumn("IS29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS29)
            dcIS30 = New DataColumn("IS30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS30)
            dcIS31 = New DataColumn("IS31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS31)
            dcAltRegImposta = New DataColumn("AltRegImposta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltRegImposta)
            dcAltRegTotImpo = New DataColumn("AltRegTotImpo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltRegTotImpo)
            dcAltRegAccoRid = New DataColumn("AltRegAccoRid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltRegAccoRid)
            ' IS33Opzione and IS33Revoca are separate one-character columns. The table has no rule
            ' between them, so any combination can be stored.
            dcIS33Opzione = New DataColumn("IS33Opzione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS33Opzione.MaxLength = 1
            MyBase.Columns.Add(dcIS33Opzione)
            dcIS33Revoca = New DataColumn("IS33Revoca", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS33Revoca.MaxLength = 1
            MyBase.Columns.Add(dcIS33Revoca)
            dcOpzIrapBil = New DataColumn("OpzIrapBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOpzIrapBil.MaxLength = 1
            MyBase.Columns.Add(dcOpzIrapBil)
            dcFlagOpzArt5bis = New DataColumn("FlagOpzArt5bis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagOpzArt5bis.MaxLength = 1
            MyBase.Columns.Add(dcFlagOpzArt5bis)
            ' FlagIS35 is followed by five section and code pairs. Each IS35SezN is Int16 and each
            ' IS35CodN is text of up to six characters. Pairs are matched by the number in the
            ' name, and nothing in the table checks that a code has bridator section or the other way
            ' round.
            dcFlagIS35 = New DataColumn("FlagIS35", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagIS35)
            dcIS35Sez1 = New DataColumn("IS35Sez1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez1)
            dcIS35Cod1 = New DataColumn("IS35Cod1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod1.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod1)
            dcIS35Sez2 = New DataColumn("IS35Sez2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez2)
            dcIS35Cod2 = New DataColumn("IS35Cod2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod2.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod2)
            dcIS35Sez3 = New DataColumn("IS35Sez3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez3)
            dcIS35Cod3 = New DataColumn("IS35Cod3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod3.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod3)
            dcIS35Sez4 = New DataColumn("IS35Sez4", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez4)
            dcIS35Cod4 = New DataColumn("IS35Cod4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod4.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod4)
            dcIS35Sez5 = New DataColumn("IS35Sez5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez5)
            dcIS35Cod5 = New DataColumn("IS35Cod5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod5.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod5)
            dcIS38Tot = New DataColumn("IS38Tot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS38Tot)
            dcQuotaGeieIS = New DataColumn("QuotaGeieIS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuotaGeieIS)
            dcUltDedGEIEIS = New DataColumn("UltDedGEIEIS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDedGEIEIS)
            dcTotAgAccZFU = New DataColumn("TotAgAccZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotAgAccZFU)
            dcTotAgevZFU = New DataColumn("TotAgevZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotAgevZFU)
            dcRipFromRS37 = New DataColumn("RipFromRS37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipFromRS37)
            dcCreAceIV = New DataColumn("CreAceIV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceIV)
            dcCreAceIII = New DataColumn("CreAceIII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceIII)
            dcCreAceII = New DataColumn("CreAceII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceII)
            dcCreAceI = New DataColumn("CreAceI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceI)
            dcCreAceCorr = New DataColumn("CreAceCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceCorr)
            dcCreResIVPeriodo = New DataColumn("CreResIVPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIVPeriodo)
            dcCreResIIIPeriodo = New DataColumn("CreResIIIPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIIIPeriodo)
            dcCreResIIPeriodo = New DataColumn("CreResIIPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIIPeriodo)
            dcCreResIPeriodo = New DataColumn("CreResIPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIPeriodo)
            dcCreResIV = New DataColumn("CreResIV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIV)
            dcCreResIII = New DataColumn("CreResIII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIII)
            dcCreResII = New DataColumn("CreResII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResII)
            dcResPrecDichIS = New DataColumn("ResPrecDichIS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcResPrecDichIS)
            dcResPresDichIS = New DataColumn("ResPresDichIS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcResPresDichIS)
            dcCreResUti = New DataColumn("CreResUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResUti)
            dcCreResDaRip = New DataColumn("CreResDaRip", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResDaRip)
            dcSezPerDeduz = New DataColumn("SezPerDeduz", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSezPerDeduz)
            dcRecDedExtNeg = New DataColumn("RecDedExtNeg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRecDedExtNeg)
            dcValProdEsclPat = New DataColumn("ValProdEsclPat", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdEsclPat)
            dcValProdEsclDoc = New DataColumn("ValProdEsclDoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdEsclDoc)
            dcPlusvEsclPat = New DataColumn("PlusvEsclPat", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPlusvEsclPat)
            dcPlusvEsclDoc = New DataColumn("PlusvEsclDoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPlusvEsclDoc)
            dcPatentAgevPrec = New DataColumn("PatentAgevPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPatentAgevPrec)
            dcPatentRecTass = New DataColumn("PatentRecTass", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPatentRecTass)
            dcEccPrDichCre190 = New DataColumn("EccPrDichCre190", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEccPrDichCre190)
            dcCompF24Cre190 = New DataColumn("CompF24Cre190", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCompF24Cre190)
            dcCredUtilCompCre190 = New DataColumn("CredUtilCompCre190", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredUtilCompCre190)
            dcCreConsCre190 = New DataColumn("CreConsCre190", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreConsCre190)
            dcErroriContInte = New DataColumn("ErroriContInte", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcErroriContInte)
            dcMaggiorCredito = New DataColumn("MaggiorCredito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggiorCredito)
            ' TipoAiuto, Quadro and TipoNorma are Int16 and accept any value in the Int16 range.
            dcTipoAiuto = New DataColumn("TipoAiuto", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoAiuto)
            dcQuadro = New DataColumn("Quadro", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuadro)
            dcTipoNorma = New DataColumn("TipoNorma", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoNorma)
            ' Anno is stored as text of at most four characters. Sorting and comparison therefore
            ' go character by character, and "999" sorts after "1000" because '9' comes after '1'.
            ' Numeric order holds only while every value has the same length.
            dcAnno = New DataColumn("Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnno.MaxLength = 4
            MyBase.Columns.Add(dcAnno)
            dcCodRegBase = New DataColumn("CodRegBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodRegBase.MaxLength = 2
            MyBase.Columns.Add(dcCodRegBase)
            ' Numero, Articolo, Comma_Num and Comma_Let are text of up to five characters, while
            ' Estensione and Comma_Est beside them are Int16. In the text columns "5" and "05" are
            ' different values.
            dcNumero = New DataColumn("Numero", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumero.MaxLength = 5
            MyBase.Columns.Add(dcNumero)
            dcArticolo = New DataColumn("Articolo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcArticolo.MaxLength = 5
            MyBase.Columns.Add(dcArticolo)
            dcEstensione = New DataColumn("Estensione", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEstensione)
            dcComma_Num = New DataColumn("Comma_Num", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComma_Num.MaxLength = 5
            MyBase.Columns.Add(dcComma_Num)
            dcComma_Est = New DataColumn("Comma_Est", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcComma_Est)
            dcComma_Let = New DataColumn("Comma_Let", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComma_Let.MaxLength = 5
            MyBase.Columns.Add(dcComma_Let)
            ' CodCar allows up to 20 characters. It is the second longest text column after
            ' DesReg_Irap at 28 and ahead of NumRifTransf at 17.
            dcCodCar = New DataColumn("CodCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCar.MaxLength = 20
            MyBase.Columns.Add(dcCodCar)
            dcCodForGiu = New DataColumn("CodForGiu", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodForGiu.MaxLength = 2
            MyBase.Columns.Add(dcCodForGiu)
            ' DimImpresa, Settore and TipoSIEG are Int16 codes. The table does not restrict them
            ' to any particular set of values.
            dcDimImpresa = New DataColumn("DimImpresa", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDimImpresa)
            dcCodAtt = New DataColumn("CodAtt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAtt.MaxLength = 6
            MyBase.Columns.Add(dcCodAtt)
            dcSettore = New DataColumn("Settore", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSettore)
            dcTipoSIEG = New DataColumn("TipoSIEG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoSIEG)
            dcImporto = New DataColumn("Importo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImporto)
            ' The NumMod columns are Int16, while the NumRighi columns are Int64. A NumRighi value
            ' can therefore exceed what a NumMod column can take.
            dcNumModIS201 = New DataColumn("NumModIS201", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS201)
            ' DataIni and DataFin are text of at most eight characters. The column checks only
            ' their length, and comparisons between them are string comparisons.
            dcDataIni = New DataColumn("DataIni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataIni.MaxLength = 8
            MyBase.Columns.Add(dcDataIni)
            dcDataFin = New DataColumn("DataFin", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataFin.MaxLength = 8
            MyBase.Columns.Add(dcDataFin)
            dcCodRegProg = New DataColumn("CodRegProg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodRegProg.MaxLength = 2
            MyBase.Columns.Add(dcCodRegProg)
            dcCodCom = New DataColumn("CodCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCom.MaxLength = 4
            MyBase.Columns.Add(dcCodCom)
            dcTipologiaCosti = New DataColumn("TipologiaCosti", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipologiaCosti)
            dcCostiAgev = New DataColumn("CostiAgev", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiAgev)
            ' IntAiuto is Decimal, unlike the Int64 amounts around it, so it keeps a fractional
            ' part that ImpAiutoSpet and the other columns here would lose.
            dcIntAiuto = New DataColumn("IntAiuto", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntAiuto)
            dcImpAiutoSpet = New DataColumn("ImpAiutoSpet", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpAiutoSpet)
            dcTotImpSpetUlt = New DataColumn("TotImpSpetUlt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpSpetUlt)
            dcAssImpUnica = New DataColumn("AssImpUnica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAssImpUnica.MaxLength = 1
            MyBase.Columns.Add(dcAssImpUnica)
            ' ParIva1 to ParIva6 each hold up to 11 characters. There are exactly six slots, so a
            ' row can keep at most six such values, and a seventh has no column to go into.
            dcParIva1 = New DataColumn("ParIva1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva1.MaxLength = 11
            MyBase.Columns.Add(dcParIva1)
            dcParIva2 = New DataColumn("ParIva2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva2.MaxLength = 11
            MyBase.Columns.Add(dcParIva2)
            dcParIva3 = New DataColumn("ParIva3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva3.MaxLength = 11
            MyBase.Columns.Add(dcParIva3)
            dcParIva4 = New DataColumn("ParIva4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva4.MaxLength = 11
            MyBase.Columns.Add(dcParIva4)
            dcParIva5 = New DataColumn("ParIva5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva5.MaxLength = 11
            MyBase.Columns.Add(dcParIva5)
            dcParIva6 = New DataColumn("ParIva6", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva6.MaxLength = 11
            MyBase.Columns.Add(dcParIva6)
            dcNumModIS202 = New DataColumn("NumModIS202", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS202)
            dcAliCampione = New DataColumn("AliCampione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAliCampione.MaxLength = 6
            MyBase.Columns.Add(dcAliCampione)
            dcImpCampione = New DataColumn("ImpCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCampione)
            dcImpCampioneUlt = New DataColumn("ImpCampioneUlt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCampioneUlt)
            dcTotAbbattimento = New DataColumn("TotAbbattimento", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotAbbattimento)
            dcTotImpCampione = New DataColumn("TotImpCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpCampione)
            dcNumModIS210 = New DataColumn("NumModIS210", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS210)
            dcNumRighi1UltIS210 = New DataColumn("NumRighi1UltIS210", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighi1UltIS210)
            dcNumModIS211 = New DataColumn("NumModIS211", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS211)
            dcCodAliCampione = New DataColumn("CodAliCampione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAliCampione.MaxLength = 6
            MyBase.Columns.Add(dcCodAliCampione)
            dcProdEuroCampione = New DataColumn("ProdEuroCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProdEuroCampione)
            dcProdFranchiCampione = New DataColumn("ProdFranchiCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProdFranchiCampione)
            dcCredResAnnoPrec = New DataColumn("CredResAnnoPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredResAnnoPrec)
            dcCredImpAllogSoc = New DataColumn("CredImpAllogSoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredImpAllogSoc)
            dcCredRipAllogSoc = New DataColumn("CredRipAllogSoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredRipAllogSoc)
            dcNumModIS231 = New DataColumn("NumModIS231", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS231)
            dcAmmCompVerCOVID = New DataColumn("AmmCompVerCOVID", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmCompVerCOVID)
            ' NumRifTransf holds up to 17 characters, and a longer value is refused when assigned.
            dcNumRifTransf = New DataColumn("NumRifTransf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumRifTransf.MaxLength = 17
            MyBase.Columns.Add(dcNumRifTransf)
            dcNumRighi1UltIS211 = New DataColumn("NumRighi1UltIS211", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighi1UltIS211)
            dcRipEuroCampione = New DataColumn("RipEuroCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipEuroCampione)
            dcRipFranchiCampione = New DataColumn("RipFranchiCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipFranchiCampione)
            dcIR20 = New DataColumn("IR20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR20)
            dcIR21 = New DataColumn("IR21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR21)
            dcCreAceIR = New DataColumn("CreAceIR", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceIR)
            dcCreAceIRRes = New DataColumn("CreAceIRRes", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceIRRes)
            dcIR22c2 = New DataColumn("IR22c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR22c2)
            dcIR22c3 = New DataColumn("IR22c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR22c3)
            dcIR23 = New DataColumn("IR23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR23)
            dcIR23Mod = New DataColumn("IR23Mod", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR23Mod)
            dcIR24 = New DataColumn("IR24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR24)
            dcDiffZFU = New DataColumn("DiffZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDiffZFU)
            ' The four IAcc and IIAcc columns are Decimal, while IR24 before them and
            ' CreRivAttiRec after them are Int64. Moving values between these columns can
            ' therefore drop a fraction.
            dcIAccDovIR = New DataColumn("IAccDovIR", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIAccDovIR)
            dcIAccVerIR = New DataColumn("IAccVerIR", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIAccVerIR)
            dcIIAccDovIR = New DataColumn("IIAccDovIR", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIIAccDovIR)
            dcIIAccVerIR = New DataColumn("IIAccVerIR", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIIAccVerIR)
            dcCreRivAttiRec = New DataColumn("CreRivAttiRec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreRivAttiRec)
            dcIR25VersF24 = New DataColumn("IR25VersF24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR25VersF24)
            ' CodReg is one of three separate two-character columns, along with CodRegBase and
            ' CodRegProg. Setting one does not affect the others.
            dcCodReg = New DataColumn("CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodReg.MaxLength = 2
            MyBase.Columns.Add(dcCodReg)
            ' DesReg_Irap is the longest text column, at 28 characters.
            dcDesReg_Irap = New DataColumn("DesReg_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDesReg_Irap.MaxLength = 28
            MyBase.Columns.Add(dcDesReg_Irap)
            dcIrapDaVers = New DataColumn("IrapDaVers", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIrapDaVers)
            dcIR26 = New DataColumn("IR26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR26)
            dcIR27 = New DataColumn("IR27", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR27)
            dcIR28Man = New DataColumn("IR28Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR28Man)
            dcEccZFU = New DataColumn("EccZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEccZFU)
            dcIR28c3 = New DataColumn("IR28c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR28c3)
            dcIR29 = New DataColumn("IR29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR29)
            dcIR30 = New DataColumn("IR30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR30)
            dcUtiCreIrap = New DataColumn("UtiCreIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUtiCreIrap)
            dcModCompInt = New DataColumn("ModCompInt", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcModCompInt)
            ' The _Rid columns carry the _Rid suffix on names that appear earlier, but they are
            ' separate columns. The table does not copy or derive them from the unsuffixed ones.
            ' Some names also differ in spelling from their unsuffixed counterparts, for example
            ' Dedart11c1letta_Rid next to DedArt11C1LettA.
            dcTotValProd_Rid = New DataColumn("TotValProd_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotValProd_Rid)
            dcDedart11c1letta_Rid = New DataColumn("Dedart11c1letta_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedart11c1letta_Rid)
            dcDedart11c1aIC67_Rid = New DataColumn("Dedart11c1aIC67_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedart11c1aIC67_Rid)
            dcDedCosPersDip_Rid = New DataColumn("DedCosPersDip_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCosPersDip_Rid)
            dcDedRicercatori_Rid = New DataColumn("DedRicercatori_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedRicercatori_Rid)
            dcDedContrCons_Rid = New DataColumn("DedContrCons_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedContrCons_Rid)
            dcUlterioreDed_Rid = New DataColumn("UlterioreDed_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUlterioreDed_Rid)
            dcUltDedGEIE_Rid = New DataColumn("UltDedGEIE_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDedGEIE_Rid)
            dcValProdNet_Rid = New DataColumn("ValProdNet_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdNet_Rid)
            dcEsonero_Rid = New DataColumn("Esonero_Rid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEsonero_Rid.MaxLength = 1
            MyBase.Columns.Add(dcEsonero_Rid)
            dcReddMin_Rid = New DataColumn("ReddMin_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddMin_Rid)
            dcRetrSomme_Cont_Rid = New DataColumn("RetrSomme_Cont_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRetrSomme_Cont_Rid)
            dcRetrSomme_Rid = New DataColumn("RetrSomme_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRetrSomme_Rid)
            dcIntPass_Cont_Rid = New DataColumn("IntPass_Cont_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntPass_Cont_Rid)
            dcIntPass_Rid = New DataColumn("IntPass_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntPass_Rid)
            dcDeduzioni_Rid = New DataColumn("Deduzioni_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDeduzioni_Rid)
            dcValProd_Rid = New DataColumn("ValProd_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProd_Rid)
            dcTotImpRid_Rid = New DataColumn("TotImpRid_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpRid_Rid)
            ' The _P columns follow the same pattern with a _P suffix, and are likewise filled
            ' independently. DedIncOcc_P has no unsuffixed column in this table, so code that
            ' strips the suffix to find a partner column finds nothing for it.
            dcTotValProdNetc_3_P = New DataColumn("TotValProdNetc_3_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotValProdNetc_3_P)
            dcDedArt11C1LettA_P = New DataColumn("DedArt11C1LettA_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedArt11C1LettA_P)
            dcDedArt11c_4Bis_P = New DataColumn("DedArt11c_4Bis_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedArt11c_4Bis_P)
            dcDedIncOcc_P = New DataColumn("DedIncOcc_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedIncOcc_P)
            dcDedCosResPersDip_P = New DataColumn("DedCosResPersDip_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCosResPersDip_P)
            dcDeduzRicercatori_P = New DataColumn("DeduzRicercatori_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDeduzRicercatori_P)
            dcDedContrCons_P = New DataColumn("DedContrCons_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedContrCons_P)
            dcUltDedEsclGEIE_P = New DataColumn("UltDedEsclGEIE_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDedEsclGEIE_P)
            dcValoreProdNetta_P = New DataColumn("ValoreProdNetta_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValoreProdNetta_P)
            dcIR21_P = New DataColumn("IR21_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR21_P)
            dcIR22c3_P = New DataColumn("IR22c3_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR22c3_P)
            dcIR23Mod_P = New DataColumn("IR23Mod_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR23Mod_P)
            dcIR24_P = New DataColumn("IR24_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR24_P)
            dcIR25VersF24_P = New DataColumn("IR25VersF24_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR25VersF24_P)
            dcIR26_P = New DataColumn("IR26_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR26_P)
            dcIR27_P = New DataColumn("IR27_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR27_P)
            dcCostiServizi2Cont = New DataColumn("CostiServizi2Cont", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServizi2Cont)
            dcCostiServiziAum = New DataColumn("CostiServiziAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServiziAum)
            dcCostiServizi2Aum = New DataColumn("CostiServizi2Aum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServizi2Aum)
            dcCostiServiziDim = New DataColumn("CostiServiziDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServiziDim)
            dcCostiServizi3Dim = New DataColumn("CostiServizi3Dim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServizi3Dim)
            dcCostservRfRg = New DataColumn("CostservRfRg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostservRfRg)
            dcAmmoImmCon = New DataColumn("AmmoImmCon", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoImmCon)
            dcAmmoImmAltreAum = New DataColumn("AmmoImmAltreAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoImmAltreAum)
            dcAmmoImmAltreDim = New DataColumn("AmmoImmAltreDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoImmAltreDim)
            dcAmmoImmRFDim = New DataColumn("AmmoImmRFDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoImmRFDim)
            dcContrErLegge2Cont = New DataColumn("ContrErLegge2Cont", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContrErLegge2Cont)
            dcContrErLeggeAum = New DataColumn("ContrErLeggeAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContrErLeggeAum)
            dcContrErLegge2Aum = New DataColumn("ContrErLegge2Aum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContrErLegge2Aum)
            dcContrErLegge2Dim = New DataColumn("ContrErLegge2Dim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContrErLegge2Dim)
            dcAmmoMatCon = New DataColumn("AmmoMatCon", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoMatCon)
            dcAmmoMatAltreAum = New DataColumn("AmmoMatAltreAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoMatAltreAum)
            dcAmmoMatAltreDim = New DataColumn("AmmoMatAltreDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoMatAltreDim)
            dcAmmoMatRFDim = New DataColumn("AmmoMatRFDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoMatRFDim)
            ' NumRighiProg, NumRighiUlt, NumRighi1UltUnica and NumRighi1UltCItalia are Int64 and
            ' start as DBNull like every other numeric column here.
            dcNumRighiProg = New DataColumn("NumRighiProg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiProg)
            dcNumRighiUlt = New DataColumn("NumRighiUlt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiUlt)
            dcNumRighi1UltUnica = New DataColumn("NumRighi1UltUnica", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighi1UltUnica)
            dcNumRighi1UltCItalia = New DataColumn("NumRighi1UltCItalia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighi1UltCItalia)
            ' CodAiuto is text of up to six characters, the same limit as AliCampione,
            ' CodAliCampione, CodAtt and the IS35Cod columns.
            dcCodAiuto = New DataColumn("CodAiuto", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAiuto.MaxLength = 6
            MyBase.Columns.Add(dcCodAiuto)
            dcAmmCompCOVID_RIP231 = New DataColumn("AmmCompCOVID_RIP231", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmCompCOVID_RIP231)
            ' Deduzioni_Rid_Flag is Int16 and is placed here, far from Deduzioni_Rid. Bridator ordinal
            ' gives no hint of the column it sits beside by name.
            dcDeduzioni_Rid_Flag = New DataColumn("Deduzioni_Rid_Flag", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDeduzioni_Rid_Flag)
            dcNumModIS240 = New DataColumn("NumModIS240", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS240)
            dcNumRighiMeccFront = New DataColumn("NumRighiMeccFront", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiMeccFront)
            ' Cod11AltVarDim and Imp11AltVarDim sit here, not between Cod10AltVarDim and
            ' Cod12AltVarDim. Their ordinals come after NumRighiMeccFront, and XML output puts
            ' them at this point too. Code that walks the AltVarDim pairs by ordinal or by element
            ' order reaches slot 11 last.
            dcCod11AltVarDim = New DataColumn("Cod11AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod11AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod11AltVarDim)
            dcImp11AltVarDim = New DataColumn("Imp11AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp11AltVarDim)
            ' DedReddAttEstero is the last business column, added before the system columns. It is
            ' Int64 and starts as DBNull.
            dcDedReddAttEstero = New DataColumn("DedReddAttEstero", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedReddAttEstero)
            ' This is the third member of the enforced key but, unlike the other two, it carries
            ' no "PK" marker. It is text of at most three characters, so "1" and "001" count as
            ' different keys, and a row cannot be added while this is DBNull.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' This is the row identity, numbered by the table itself and independent of the key
            ' columns. The counter belongs to this table instance, so a new instance starts again
            ' from the seed. The column has no unique rule of bridator own and is not part of
            ' Uqc750_040. Two rows can therefore share a value if one is set by hand.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Refusing DBNull causes no trouble for new rows, because auto-increment fills the
            ' value whenever a row is created. It only takes effect if code later clears the value
            ' on purpose.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            ' With seed 1 and step 1, rows created on a fresh instance get 1, 2, 3 and so on.
            ' Removing a row does not hand bridator number back: after rows 1 to 3 exist and row 2 is
            ' deleted, the next new row still gets 4.
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Sys_NumDic has no default value and no auto-increment, yet it refuses DBNull. A
            ' caller must set it before the row goes into the table, and Rows.Add on a row left
            ' empty here throws NoNullAllowedException. It is not part of the enforced key, so it
            ' does not help keep rows apart.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
            Me.Constraints.Add(New UniqueConstraint("Uqc750_040", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
        End Sub

    End Class

End Class
