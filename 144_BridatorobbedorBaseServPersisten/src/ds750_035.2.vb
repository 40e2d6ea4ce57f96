Imports System
Imports System.Collections
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_035
    Inherits DataSetBase

    Partial Public Class _750_035DataTable
        Inherits DataTableBase
        Implements IEnumerable

		''' <summary>
		''' InitClass builds the whole schema in one pass and expects an empty Columns collection. A
		''' second call would throw a DuplicateNameException at the first Columns.Add. The order of
		''' the Add calls fixes each column's ordinal, so inserting, removing or moving a column
		''' shifts the ordinal of every column after it. Any code that reads columns by position
		''' must change with it.
		''' </summary>
		Private Sub InitClass()
			
			dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is enforced on assignment. A value longer than 1 character throws instead
            ' of being truncated, and the other string columns follow the same rule with their own
            ' limits.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
			
			dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVar holds at most 6 characters and OraVar at most 4, so a 7-character DatVar
            ' value is rejected rather than cut.
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
			
			dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
			
			dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
			
			dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry is only metadata in ExtendedProperties and does not make the column a
            ' key by itself. The enforced key is the constraint at the end of InitClass, and that
            ' constraint also covers Sys_NumArc, which carries no such entry.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
			
			' ChiaveCustom is capped at 3 characters and ChiavePadre at 4. Together with
			' Sys_NumArc, a key therefore spans at most 4 + 3 + 3 = 10 characters.
			dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
			
			dcDicOrig = New DataColumn("DicOrig", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicOrig.MaxLength = 1
            MyBase.Columns.Add(dcDicOrig)
			
			' Calc_X is Int16, so it only accepts whole numbers from -32768 to 32767. A larger
			' value fails on assignment.
			dcCalc_X = New DataColumn("Calc_X", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_X)
			
			dcDatPre = New DataColumn("DatPre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatPre allows 8 characters, unlike the 6 of DatVar and DataVer, so values of one
            ' cannot be copied into the others unchanged if they are longer than 6.
            dcDatPre.MaxLength = 8
            MyBase.Columns.Add(dcDatPre)
			
			dcDataVer = New DataColumn("DataVer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataVer.MaxLength = 6
            MyBase.Columns.Add(dcDataVer)
			
			dcNumVer = New DataColumn("NumVer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' NumVer is stored as text of at most 2 characters. For example, "10" fits and "100"
            ' is rejected.
            dcNumVer.MaxLength = 2
            MyBase.Columns.Add(dcNumVer)
			
			' The decimal amounts have no default and allow null, so a new row holds DBNull in
			' each of them until it is set. Code that reads them must check for null before
			' converting, and a null amount is not the same as zero.
			dcSalIrap = New DataColumn("SalIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalIrap)
			
			dcAcc1Irap = New DataColumn("Acc1Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc1Irap)
			
			dcAcc2Irap = New DataColumn("Acc2Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc2Irap)
			
			dcImpSostQ49 = New DataColumn("ImpSostQ49", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ49)
			
			dcAcc1Etica = New DataColumn("Acc1Etica", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc1Etica)
			
			dcDirCamPrinc = New DataColumn("DirCamPrinc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDirCamPrinc)
			
			dcDirCamUniLoc = New DataColumn("DirCamUniLoc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDirCamUniLoc)
			
			dcDirCamTot = New DataColumn("DirCamTot", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDirCamTot)
			
			dcIvaStuE = New DataColumn("IvaStuE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIvaStuE)
			
			dcIvaStuF = New DataColumn("IvaStuF", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIvaStuF)
			
			dcIvaStuG = New DataColumn("IvaStuG", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIvaStuG)
			
			dcIvaStu = New DataColumn("IvaStu", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIvaStu)
			
			dcSalSostQ8 = New DataColumn("SalSostQ8", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostQ8)
			
			dcImpSostQ14 = New DataColumn("ImpSostQ14", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ14)
			
			dcImpSostQ19 = New DataColumn("ImpSostQ19", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ19)
			
			dcImpSostQ24 = New DataColumn("ImpSostQ24", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ24)
			
			dcImpSostQ25c4 = New DataColumn("ImpSostQ25c4", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ25c4)
			
			dcImpSostQ25c6 = New DataColumn("ImpSostQ25c6", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ25c6)
			
			dcImpSostQ28 = New DataColumn("ImpSostQ28", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ28)
			
			dcImpSostQ69_1 = New DataColumn("ImpSostQ69_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ69_1)
			
			dcImpSosNoleggio = New DataColumn("ImpSosNoleggio", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSosNoleggio)
			
			dcImpSostQ92 = New DataColumn("ImpSostQ92", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ92)
			
			dcImpSostQ93 = New DataColumn("ImpSostQ93", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ93)
			
			dcSalSostT10 = New DataColumn("SalSostT10", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT10)
			
			dcSalSostT29 = New DataColumn("SalSostT29", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT29)
			
			dcSalSostT105T106 = New DataColumn("SalSostT105T106", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT105T106)
			
			dcSalSostM17 = New DataColumn("SalSostM17", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostM17)
			
			dcSalSostM18 = New DataColumn("SalSostM18", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostM18)
			
			dcSostM_SezVII = New DataColumn("SostM_SezVII", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSostM_SezVII)
			
			dcTotSaldo = New DataColumn("TotSaldo", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotSaldo)
			
			dcAcc2Etica = New DataColumn("Acc2Etica", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc2Etica)
			
			dcAcc2IVAFE = New DataColumn("Acc2IVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc2IVAFE)
			
			dcAcc2IVIE = New DataColumn("Acc2IVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc2IVIE)
			
			dcTot2Acc = New DataColumn("Tot2Acc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTot2Acc)
			
			dcDirCamVersSede = New DataColumn("DirCamVersSede", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDirCamVersSede)
			
			' From here the I_ columns hold the imported counterpart of each amount above, in the
			' same order. Adding a column to one block without bridator twin in the other breaks that
			' pairing.
			dcI_SalIrap = New DataColumn("I_SalIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalIrap)
			
			dcI_Acc1Irap = New DataColumn("I_Acc1Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc1Irap)
			
			dcI_Acc2Irap = New DataColumn("I_Acc2Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc2Irap)
			
			dcI_ImpSostQ49 = New DataColumn("I_ImpSostQ49", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ49)
			
			dcI_Acc1Etica = New DataColumn("I_Acc1Etica", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc1Etica)
			
			dcI_DirCamPrinc = New DataColumn("I_DirCamPrinc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_DirCamPrinc)
			
			dcI_DirCamUniLoc = New DataColumn("I_DirCamUniLoc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_DirCamUniLoc)
			
			dcI_DirCamTot = New DataColumn("I_DirCamTot", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_DirCamTot)
			
			dcI_IvaStuE = New DataColumn("I_IvaStuE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IvaStuE)
			
			dcI_IvaStuF = New DataColumn("I_IvaStuF", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IvaStuF)
			
			dcI_IvaStuG = New DataColumn("I_IvaStuG", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IvaStuG)
			
			dcI_IvaStu = New DataColumn("I_IvaStu", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IvaStu)
			
			dcI_SalSostQ8 = New DataColumn("I_SalSostQ8", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostQ8)
			
			dcI_ImpSostQ14 = New DataColumn("I_ImpSostQ14", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ14)
			
			dcI_ImpSostQ19 = New DataColumn("I_ImpSostQ19", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ19)
			
			dcI_ImpSostQ24 = New DataColumn("I_ImpSostQ24", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ24)
			
			dcI_ImpSostQ25c4 = New DataColumn("I_ImpSostQ25c4", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ25c4)
			
			dcI_ImpSostQ25c6 = New DataColumn("I_ImpSostQ25c6", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ25c6)
			
			dcI_ImpSostQ28 = New DataColumn("I_ImpSostQ28", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ28)
			
			dcI_ImpSostQ69_1 = New DataColumn("I_ImpSostQ69_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ69_1)
			
			dcI_ImpSosNoleggio = New DataColumn("I_ImpSosNoleggio", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSosNoleggio)
			
			dcI_ImpSostQ92 = New DataColumn("I_ImpSostQ92", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ92)
			
			dcI_ImpSostQ93 = New DataColumn("I_ImpSostQ93", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ93)
			
			dcI_SalSostT10 = New DataColumn("I_SalSostT10", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT10)
			
			dcI_SalSostT29 = New DataColumn("I_SalSostT29", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT29)
			
			dcI_SalSostT105T106 = New DataColumn("I_SalSostT105T106", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT105T106)
			
			dcI_SalSostM17 = New DataColumn("I_SalSostM17", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostM17)
			
			dcI_SalSostM18 = New DataColumn("I_SalSostM18", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostM18)
			
			dcI_SostM_SezVII = New DataColumn("I_SostM_SezVII", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SostM_SezVII)
			
			' These four imported amounts are added with no non-prefixed column of the same name
			' in this table.
			dcI_EccVers09 = New DataColumn("I_EccVers09", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_EccVers09)
			
			dcI_EccVersVS = New DataColumn("I_EccVersVS", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_EccVersVS)
			
			dcI_EccVersTS = New DataColumn("I_EccVersTS", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_EccVersTS)
			
			dcI_EccVers50 = New DataColumn("I_EccVers50", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_EccVers50)
			
			dcI_TotSaldo = New DataColumn("I_TotSaldo", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_TotSaldo)
			
			dcI_Acc2Etica = New DataColumn("I_Acc2Etica", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc2Etica)
			
			dcI_Acc2IVAFE = New DataColumn("I_Acc2IVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc2IVAFE)
			
			dcI_Acc2IVIE = New DataColumn("I_Acc2IVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc2IVIE)
			
			dcI_Tot2Acc = New DataColumn("I_Tot2Acc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Tot2Acc)
			
			dcI_DirCamVersSede = New DataColumn("I_DirCamVersSede", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_DirCamVersSede)
			
			' The _Comp columns hold offset amounts, and their I_ twins follow in the same order
			' from I_Irap_Comp on.
			dcIrap_Comp = New DataColumn("Irap_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIrap_Comp)
			
			dcT_Comp = New DataColumn("T_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT_Comp)
			
			dcTSez7_Comp = New DataColumn("TSez7_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTSez7_Comp)
			
			dcMSez7_Comp = New DataColumn("MSez7_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMSez7_Comp)
			
			dcQSez3_Comp = New DataColumn("QSez3_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez3_Comp)
			
			dcQSez4_Comp = New DataColumn("QSez4_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez4_Comp)
			
			dcQSez6A_Comp = New DataColumn("QSez6A_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez6A_Comp)
			
			dcQSez6BQ25c4_Comp = New DataColumn("QSez6BQ25c4_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez6BQ25c4_Comp)
			
			dcQSez6BQ25c6_Comp = New DataColumn("QSez6BQ25c6_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez6BQ25c6_Comp)
			
			dcQSez6BQ28_Comp = New DataColumn("QSez6BQ28_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez6BQ28_Comp)
			
			dcEtica_Comp = New DataColumn("Etica_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEtica_Comp)
			
			dcQSez20_Comp = New DataColumn("QSez20_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez20_Comp)
			
			dcQSez23AB = New DataColumn("QSez23AB", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez23AB)
			
			dcQSez23C = New DataColumn("QSez23C", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez23C)
			
			' Ecc_Comp and I_Ecc_Comp are Int64, not Decimal like their neighbours, so they hold
			' whole numbers only.
			dcEcc_Comp = New DataColumn("Ecc_Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEcc_Comp)
			
			dcI_Irap_Comp = New DataColumn("I_Irap_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Irap_Comp)
			
			dcI_T_Comp = New DataColumn("I_T_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_T_Comp)
			
			dcI_TSez7_Comp = New DataColumn("I_TSez7_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_TSez7_Comp)
			
			dcI_MSez7_Comp = New DataColumn("I_MSez7_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_MSez7_Comp)
			
			dcI_QSez3_Comp = New DataColumn("I_QSez3_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez3_Comp)
			
			dcI_QSez4_Comp = New DataColumn("I_QSez4_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez4_Comp)
			
			dcI_QSez6A_Comp = New DataColumn("I_QSez6A_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez6A_Comp)
			
			dcI_QSez6BQ25c4_Comp = New DataColumn("I_QSez6BQ25c4_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez6BQ25c4_Comp)
			
			dcI_QSez6BQ25c6_Comp = New DataColumn("I_QSez6BQ25c6_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez6BQ25c6_Comp)
			
			dcI_QSez6BQ28_Comp = New DataColumn("I_QSez6BQ28_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez6BQ28_Comp)
			
			dcI_Etica_Comp = New DataColumn("I_Etica_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Etica_Comp)
			
			dcI_QSez20_Comp = New DataColumn("I_QSez20_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez20_Comp)
			
			dcI_QSez23AB = New DataColumn("I_QSez23AB", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez23AB)
			
			dcI_QSez23C = New DataColumn("I_QSez23C", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez23C)
			
			dcI_Ecc_Comp = New DataColumn("I_Ecc_Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Ecc_Comp)
			
			' The IVAFE and IVIE balances, advances and offsets are grouped here, and their I_
			' twins follow in matching order.
			dcSalIVAFE = New DataColumn("SalIVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalIVAFE)
			
			dcAcc1IVAFE = New DataColumn("Acc1IVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc1IVAFE)
			
			dcSalIVIE = New DataColumn("SalIVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalIVIE)
			
			dcAcc1IVIE = New DataColumn("Acc1IVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc1IVIE)
			
			dcQSez24Q102 = New DataColumn("QSez24Q102", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez24Q102)
			
			dcIVAFE_Comp = New DataColumn("IVAFE_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFE_Comp)
			
			dcIVIE_Comp = New DataColumn("IVIE_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIE_Comp)
			
			dcI_SalIVAFE = New DataColumn("I_SalIVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalIVAFE)
			
			dcI_Acc1IVAFE = New DataColumn("I_Acc1IVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc1IVAFE)
			
			dcI_SalIVIE = New DataColumn("I_SalIVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalIVIE)
			
			dcI_Acc1IVIE = New DataColumn("I_Acc1IVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc1IVIE)
			
			dcI_QSez24Q102 = New DataColumn("I_QSez24Q102", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez24Q102)
			
			dcI_IVAFE_Comp = New DataColumn("I_IVAFE_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IVAFE_Comp)
			
			dcI_IVIE_Comp = New DataColumn("I_IVIE_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IVIE_Comp)
			
			' The X…Comp columns are Int64 and hold whole numbers only.
			dcX2Comp = New DataColumn("X2Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX2Comp)
			
			dcX4Comp = New DataColumn("X4Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX4Comp)
			
			dcX20Comp = New DataColumn("X20Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX20Comp)
			
			dcX23Comp = New DataColumn("X23Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX23Comp)
			
			' The imported twins are added in the order 2, 20, 23, 4, so their ordinals do not
			' mirror those of X2Comp, X4Comp, X20Comp and X23Comp. Read these by name rather than
			' by position.
			dcI_X2Comp = New DataColumn("I_X2Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_X2Comp)
			
			dcI_X20Comp = New DataColumn("I_X20Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_X20Comp)
			
			dcI_X23Comp = New DataColumn("I_X23Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_X23Comp)
			
			dcI_X4Comp = New DataColumn("I_X4Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_X4Comp)
			
			dcImpSostQ96 = New DataColumn("ImpSostQ96", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ96)
			
			dcImpSostQ97 = New DataColumn("ImpSostQ97", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ97)
			
			dcImpSostQ101_1 = New DataColumn("ImpSostQ101_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ101_1)
			
			dcImpSostQ101_2 = New DataColumn("ImpSostQ101_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ101_2)
			
			dcImpSostQ105 = New DataColumn("ImpSostQ105", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ105)
			
			' SalSostT105T106_II is a separate column from SalSostT105T106. The two names differ
			' only by the suffix, so each one is set and read on bridator own.
			dcSalSostT39 = New DataColumn("SalSostT39", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT39)
			
			dcSalSostT105T106_II = New DataColumn("SalSostT105T106_II", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT105T106_II)
			
			dcSalSostT107T108 = New DataColumn("SalSostT107T108", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT107T108)
			
			' SostM_SezVII_I is distinct from SostM_SezVII, and bridator imported twin is
			' I_SostM_SezVII_I.
			dcSostM_SezVII_I = New DataColumn("SostM_SezVII_I", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSostM_SezVII_I)
			
			dcI_ImpSostQ96 = New DataColumn("I_ImpSostQ96", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ96)
			
			dcI_ImpSostQ97 = New DataColumn("I_ImpSostQ97", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ97)
			
			dcI_ImpSostQ101_1 = New DataColumn("I_ImpSostQ101_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ101_1)
			
			dcI_ImpSostQ101_2 = New DataColumn("I_ImpSostQ101_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ101_2)
			
			dcI_ImpSostQ105 = New DataColumn("I_ImpSostQ105", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ105)
			
			dcI_SalSostT39 = New DataColumn("I_SalSostT39", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT39)
			
			dcI_SalSostT105T106_II = New DataColumn("I_SalSostT105T106_II", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT105T106_II)
			
			dcI_SalSostT107T108 = New DataColumn("I_SalSostT107T108", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT107T108)
			
			dcI_SostM_SezVII_I = New DataColumn("I_SostM_SezVII_I", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SostM_SezVII_I)
			
			' ImpSost23_Q96 and ImpSost23_Q97 are separate from ImpSostQ96 and ImpSostQ97. Each
			' pair has bridator own I_ twin.
			dcImpSost23_Q96 = New DataColumn("ImpSost23_Q96", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSost23_Q96)
			
			dcImpSost23_Q97 = New DataColumn("ImpSost23_Q97", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSost23_Q97)
			
			dcI_ImpSost23_Q96 = New DataColumn("I_ImpSost23_Q96", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSost23_Q96)
			
			dcI_ImpSost23_Q97 = New DataColumn("I_ImpSost23_Q97", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSost23_Q97)
			
			' The Sup3_2 amounts sit beside ImpSostQ92 and ImpSostQ93 without replacing them, and
			' their imported twins follow straight after.
			dcImpSostQ92Sup3_2 = New DataColumn("ImpSostQ92Sup3_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ92Sup3_2)
			
			dcImpSostQ93Sup3_2 = New DataColumn("ImpSostQ93Sup3_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ93Sup3_2)
			
			dcI_ImpSostQ92Sup3_2 = New DataColumn("I_ImpSostQ92Sup3_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ92Sup3_2)
			
			dcI_ImpSostQ93Sup3_2 = New DataColumn("I_ImpSostQ93Sup3_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ93Sup3_2)
			
			' Sys_NumArc is the third part of the unique key. It holds at most 3 characters and
			' becomes non-nullable once the key constraint is added, so every row needs a value
			' here.
			dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
			
			dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_Identity is numbered on the client, starting at 1 and rising by 1 for each new
            ' row: the first three rows added get 1, 2 and 3. It is not part of the unique key, so
            ' two rows are told apart by the composite key rather than by this number. AllowDBNull
            ' False needs no value from the caller, because AutoIncrement always supplies one.
            dcSys_Identity.AllowDBNull = False : dcSys_Identity.AutoIncrement = True : dcSys_Identity.AutoIncrementSeed = 1 : dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
			
			dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic allows no null but has neither a default nor auto-increment. Every row
            ' must receive a value before Rows.Add, or the add throws a NoNullAllowedException.
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
			' The final True makes this constraint the table's primary key over ChiavePadre,
			' ChiaveCustom and Sys_NumArc, so all three become non-nullable and unique together.
			' Adding a row whose three values match an existing row throws a ConstraintException
			' while constraints are enforced. Two rows may share ChiavePadre and ChiaveCustom if
			' their Sys_NumArc differs. String comparison follows the table's CaseSensitive
			' setting, which is false unless the dataset sets it, so keys that differ only in
			' letter case count as duplicates. The constraint is added after every column because
			' it can only reference columns that already belong to this table.
			MyBase.Constraints.Add(New UniqueConstraint("Uqc750_035", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
		End Sub


        End Class

    End Class
