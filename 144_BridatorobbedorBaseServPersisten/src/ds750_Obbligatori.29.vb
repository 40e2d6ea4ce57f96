Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_035DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds the column schema in a fixed order. Each column's ordinal is bridator place in this
        ''' sequence, so inserting or moving a line shifts the index of every later column for code
        ''' that reads by position. Every column gets Nothing as bridator expression, so all values are
        ''' stored and none is computed by the table. MappingType.Element writes each column as a
        ''' child element when the table is written as XML. Running this a second time on the same
        ''' table throws DuplicateNameException, because the column names are already taken.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            ' A string column with MaxLength rejects a longer value with ArgumentException when
            ' the value is set. These lengths are hard limits on input, not display widths. With
            ' 1, FLAG holds a single character.
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            ' DatVar, OraVar, DatPre and DataVer hold text, not DateTime. The table checks only
            ' their length, not whether the content forms a valid date or time.
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            ' ChiavePadre and ChiaveCustom are two of the three key columns. Once the constraint
            ' is added, neither accepts DBNull, and each is limited to bridator MaxLength.
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            ' ADO.NET does not act on ExtendedProperties, so this "PK" entry is only a marker for
            ' code that reads it. The key the table enforces comes from the constraint at the end,
            ' and that key also includes Sys_NumArc.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadre)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcDicOrig = New DataColumn("DicOrig", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDicOrig.MaxLength = 1
            MyBase.Columns.Add(Me.dcDicOrig)
            ' Calc_X is a Short, so it holds only whole numbers from -32,768 to 32,767.
            Me.dcCalc_X = New DataColumn("Calc_X", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_X)
            Me.dcDatPre = New DataColumn("DatPre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatPre.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatPre)
            Me.dcDataVer = New DataColumn("DataVer", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataVer.MaxLength = 6
            MyBase.Columns.Add(Me.dcDataVer)
            ' NumVer is text of up to 2 characters, so it compares and sorts as a string. For
            ' example, "10" sorts before "9".
            Me.dcNumVer = New DataColumn("NumVer", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumVer.MaxLength = 2
            MyBase.Columns.Add(Me.dcNumVer)
            ' From here the amounts are Decimal with no length limit and no default. An unset
            ' amount reads as DBNull, not zero, so code that sums them must handle DBNull
            ' explicitly.
            Me.dcSalIrap = New DataColumn("SalIrap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIrap)
            Me.dcAcc1Irap = New DataColumn("Acc1Irap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1Irap)
            Me.dcAcc2Irap = New DataColumn("Acc2Irap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2Irap)
            Me.dcImpSostQ49 = New DataColumn("ImpSostQ49", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ49)
            Me.dcAcc1Etica = New DataColumn("Acc1Etica", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1Etica)
            Me.dcDirCamPrinc = New DataColumn("DirCamPrinc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamPrinc)
            Me.dcDirCamUniLoc = New DataColumn("DirCamUniLoc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamUniLoc)
            Me.dcDirCamTot = New DataColumn("DirCamTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamTot)
            Me.dcIvaStuE = New DataColumn("IvaStuE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuE)
            Me.dcIvaStuF = New DataColumn("IvaStuF", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuF)
            Me.dcIvaStuG = New DataColumn("IvaStuG", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuG)
            Me.dcIvaStu = New DataColumn("IvaStu", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStu)
            Me.dcSalSostQ8 = New DataColumn("SalSostQ8", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostQ8)
            Me.dcImpSostQ14 = New DataColumn("ImpSostQ14", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ14)
            Me.dcImpSostQ19 = New DataColumn("ImpSostQ19", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ19)
            Me.dcImpSostQ24 = New DataColumn("ImpSostQ24", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ24)
            Me.dcImpSostQ25c4 = New DataColumn("ImpSostQ25c4", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ25c4)
            Me.dcImpSostQ25c6 = New DataColumn("ImpSostQ25c6", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ25c6)
            Me.dcImpSostQ28 = New DataColumn("ImpSostQ28", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ28)
            Me.dcImpSostQ69_1 = New DataColumn("ImpSostQ69_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ69_1)
            Me.dcImpSosNoleggio = New DataColumn("ImpSosNoleggio", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSosNoleggio)
            Me.dcImpSostQ92 = New DataColumn("ImpSostQ92", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ92)
            Me.dcImpSostQ93 = New DataColumn("ImpSostQ93", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ93)
            Me.dcSalSostT10 = New DataColumn("SalSostT10", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT10)
            Me.dcSalSostT29 = New DataColumn("SalSostT29", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT29)
            Me.dcSalSostT105T106 = New DataColumn("SalSostT105T106", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT105T106)
            Me.dcSalSostM17 = New DataColumn("SalSostM17", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostM17)
            Me.dcSalSostM18 = New DataColumn("SalSostM18", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostM18)
            Me.dcSostM_SezVII = New DataColumn("SostM_SezVII", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSostM_SezVII)
            ' TotSaldo is a stored column, not an expression over the amounts above. The table
            ' does nothing to keep it equal to their sum, so whoever writes the parts must also
            ' write the total. DirCamTot, IvaStu and Tot2Acc work the same way.
            Me.dcTotSaldo = New DataColumn("TotSaldo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotSaldo)
            Me.dcAcc2Etica = New DataColumn("Acc2Etica", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2Etica)
            Me.dcAcc2IVAFE = New DataColumn("Acc2IVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2IVAFE)
            Me.dcAcc2IVIE = New DataColumn("Acc2IVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2IVIE)
            Me.dcTot2Acc = New DataColumn("Tot2Acc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTot2Acc)
            Me.dcDirCamVersSede = New DataColumn("DirCamVersSede", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamVersSede)
            ' Each I_ column repeats a name from the block above with an I_ prefix. It is a
            ' separate stored value, and setting one never changes the other.
            Me.dcI_SalIrap = New DataColumn("I_SalIrap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalIrap)
            Me.dcI_Acc1Irap = New DataColumn("I_Acc1Irap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc1Irap)
            Me.dcI_Acc2Irap = New DataColumn("I_Acc2Irap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc2Irap)
            Me.dcI_ImpSostQ49 = New DataColumn("I_ImpSostQ49", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ49)
            Me.dcI_Acc1Etica = New DataColumn("I_Acc1Etica", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc1Etica)
            Me.dcI_DirCamPrinc = New DataColumn("I_DirCamPrinc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_DirCamPrinc)
            Me.dcI_DirCamUniLoc = New DataColumn("I_DirCamUniLoc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_DirCamUniLoc)
            Me.dcI_DirCamTot = New DataColumn("I_DirCamTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_DirCamTot)
            Me.dcI_IvaStuE = New DataColumn("I_IvaStuE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IvaStuE)
            Me.dcI_IvaStuF = New DataColumn("I_IvaStuF", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IvaStuF)
            Me.dcI_IvaStuG = New DataColumn("I_IvaStuG", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IvaStuG)
            Me.dcI_IvaStu = New DataColumn("I_IvaStu", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IvaStu)
            Me.dcI_SalSostQ8 = New DataColumn("I_SalSostQ8", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostQ8)
            Me.dcI_ImpSostQ14 = New DataColumn("I_ImpSostQ14", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ14)
            Me.dcI_ImpSostQ19 = New DataColumn("I_ImpSostQ19", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ19)
            Me.dcI_ImpSostQ24 = New DataColumn("I_ImpSostQ24", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ24)
            Me.dcI_ImpSostQ25c4 = New DataColumn("I_ImpSostQ25c4", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ25c4)
            Me.dcI_ImpSostQ25c6 = New DataColumn("I_ImpSostQ25c6", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ25c6)
            Me.dcI_ImpSostQ28 = New DataColumn("I_ImpSostQ28", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ28)
            Me.dcI_ImpSostQ69_1 = New DataColumn("I_ImpSostQ69_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ69_1)
            Me.dcI_ImpSosNoleggio = New DataColumn("I_ImpSosNoleggio", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSosNoleggio)
            Me.dcI_ImpSostQ92 = New DataColumn("I_ImpSostQ92", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ92)
            Me.dcI_ImpSostQ93 = New DataColumn("I_ImpSostQ93", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ93)
            Me.dcI_SalSostT10 = New DataColumn("I_SalSostT10", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT10)
            Me.dcI_SalSostT29 = New DataColumn("I_SalSostT29", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT29)
            Me.dcI_SalSostT105T106 = New DataColumn("I_SalSostT105T106", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT105T106)
            Me.dcI_SalSostM17 = New DataColumn("I_SalSostM17", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostM17)
            Me.dcI_SalSostM18 = New DataColumn("I_SalSostM18", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostM18)
            Me.dcI_SostM_SezVII = New DataColumn("I_SostM_SezVII", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SostM_SezVII)
            ' These four I_EccVers columns have no unprefixed counterpart in this table.
            Me.dcI_EccVers09 = New DataColumn("I_EccVers09", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_EccVers09)
            Me.dcI_EccVersVS = New DataColumn("I_EccVersVS", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_EccVersVS)
            Me.dcI_EccVersTS = New DataColumn("I_EccVersTS", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_EccVersTS)
            Me.dcI_EccVers50 = New DataColumn("I_EccVers50", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_EccVers50)
            Me.dcI_TotSaldo = New DataColumn("I_TotSaldo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_TotSaldo)
            Me.dcI_Acc2Etica = New DataColumn("I_Acc2Etica", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc2Etica)
            Me.dcI_Acc2IVAFE = New DataColumn("I_Acc2IVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc2IVAFE)
            Me.dcI_Acc2IVIE = New DataColumn("I_Acc2IVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc2IVIE)
            Me.dcI_Tot2Acc = New DataColumn("I_Tot2Acc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Tot2Acc)
            Me.dcI_DirCamVersSede = New DataColumn("I_DirCamVersSede", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_DirCamVersSede)
            Me.dcIrap_Comp = New DataColumn("Irap_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIrap_Comp)
            Me.dcT_Comp = New DataColumn("T_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcT_Comp)
            Me.dcTSez7_Comp = New DataColumn("TSez7_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTSez7_Comp)
            Me.dcMSez7_Comp = New DataColumn("MSez7_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcMSez7_Comp)
            Me.dcQSez3_Comp = New DataColumn("QSez3_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez3_Comp)
            Me.dcQSez4_Comp = New DataColumn("QSez4_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez4_Comp)
            Me.dcQSez6A_Comp = New DataColumn("QSez6A_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez6A_Comp)
            Me.dcQSez6BQ25c4_Comp = New DataColumn("QSez6BQ25c4_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez6BQ25c4_Comp)
            Me.dcQSez6BQ25c6_Comp = New DataColumn("QSez6BQ25c6_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez6BQ25c6_Comp)
            Me.dcQSez6BQ28_Comp = New DataColumn("QSez6BQ28_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez6BQ28_Comp)
            Me.dcEtica_Comp = New DataColumn("Etica_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcEtica_Comp)
            Me.dcQSez20_Comp = New DataColumn("QSez20_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez20_Comp)
            Me.dcQSez23AB = New DataColumn("QSez23AB", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez23AB)
            Me.dcQSez23C = New DataColumn("QSez23C", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez23C)
            ' Ecc_Comp is a Long, not a Decimal like the columns around it, so it holds whole
            ' numbers only. I_Ecc_Comp follows the same rule.
            Me.dcEcc_Comp = New DataColumn("Ecc_Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcEcc_Comp)
            Me.dcI_Irap_Comp = New DataColumn("I_Irap_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Irap_Comp)
            Me.dcI_T_Comp = New DataColumn("I_T_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_T_Comp)
            Me.dcI_TSez7_Comp = New DataColumn("I_TSez7_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_TSez7_Comp)
            Me.dcI_MSez7_Comp = New DataColumn("I_MSez7_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_MSez7_Comp)
            Me.dcI_QSez3_Comp = New DataColumn("I_QSez3_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez3_Comp)
            Me.dcI_QSez4_Comp = New DataColumn("I_QSez4_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez4_Comp)
            Me.dcI_QSez6A_Comp = New DataColumn("I_QSez6A_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez6A_Comp)
            Me.dcI_QSez6BQ25c4_Comp = New DataColumn("I_QSez6BQ25c4_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez6BQ25c4_Comp)
            Me.dcI_QSez6BQ25c6_Comp = New DataColumn("I_QSez6BQ25c6_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez6BQ25c6_Comp)
            Me.dcI_QSez6BQ28_Comp = New DataColumn("I_QSez6BQ28_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez6BQ28_Comp)
            Me.dcI_Etica_Comp = New DataColumn("I_Etica_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Etica_Comp)
            Me.dcI_QSez20_Comp = New DataColumn("I_QSez20_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez20_Comp)
            Me.dcI_QSez23AB = New DataColumn("I_QSez23AB", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez23AB)
            Me.dcI_QSez23C = New DataColumn("I_QSez23C", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez23C)
            Me.dcI_Ecc_Comp = New DataColumn("I_Ecc_Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Ecc_Comp)
            Me.dcSalIVAFE = New DataColumn("SalIVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIVAFE)
            Me.dcAcc1IVAFE = New DataColumn("Acc1IVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1IVAFE)
            Me.dcSalIVIE = New DataColumn("SalIVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIVIE)
            Me.dcAcc1IVIE = New DataColumn("Acc1IVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1IVIE)
            Me.dcQSez24Q102 = New DataColumn("QSez24Q102", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez24Q102)
            Me.dcIVAFE_Comp = New DataColumn("IVAFE_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIVAFE_Comp)
            Me.dcIVIE_Comp = New DataColumn("IVIE_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIVIE_Comp)
            Me.dcI_SalIVAFE = New DataColumn("I_SalIVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalIVAFE)
            Me.dcI_Acc1IVAFE = New DataColumn("I_Acc1IVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc1IVAFE)
            Me.dcI_SalIVIE = New DataColumn("I_SalIVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalIVIE)
            Me.dcI_Acc1IVIE = New DataColumn("I_Acc1IVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc1IVIE)
            Me.dcI_QSez24Q102 = New DataColumn("I_QSez24Q102", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez24Q102)
            Me.dcI_IVAFE_Comp = New DataColumn("I_IVAFE_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IVAFE_Comp)
            Me.dcI_IVIE_Comp = New DataColumn("I_IVIE_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IVIE_Comp)
            ' The X..Comp columns and their I_ forms are also Long, so they store whole numbers
            ' only.
            Me.dcX2Comp = New DataColumn("X2Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX2Comp)
            Me.dcX4Comp = New DataColumn("X4Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX4Comp)
            Me.dcX20Comp = New DataColumn("X20Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX20Comp)
            Me.dcX23Comp = New DataColumn("X23Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX23Comp)
            ' The I_X columns are added in the order 2, 20, 23, 4, not in the order X2Comp,
            ' X4Comp, X20Comp, X23Comp used above. Their ordinals do not line up with the
            ' unprefixed set, so code that pairs columns by position must allow for this.
            Me.dcI_X2Comp = New DataColumn("I_X2Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_X2Comp)
            Me.dcI_X20Comp = New DataColumn("I_X20Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_X20Comp)
            Me.dcI_X23Comp = New DataColumn("I_X23Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_X23Comp)
            Me.dcI_X4Comp = New DataColumn("I_X4Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_X4Comp)
            Me.dcImpSostQ96 = New DataColumn("ImpSostQ96", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ96)
            Me.dcImpSostQ97 = New DataColumn("ImpSostQ97", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ97)
            Me.dcImpSostQ101_1 = New DataColumn("ImpSostQ101_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ101_1)
            Me.dcImpSostQ101_2 = New DataColumn("ImpSostQ101_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ101_2)
            Me.dcImpSostQ105 = New DataColumn("ImpSostQ105", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ105)
            Me.dcSalSostT39 = New DataColumn("SalSostT39", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT39)
            Me.dcSalSostT105T106_II = New DataColumn("SalSostT105T106_II", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT105T106_II)
            Me.dcSalSostT107T108 = New DataColumn("SalSostT107T108", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT107T108)
            Me.dcSostM_SezVII_I = New DataColumn("SostM_SezVII_I", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSostM_SezVII_I)
            Me.dcI_ImpSostQ96 = New DataColumn("I_ImpSostQ96", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ96)
            Me.dcI_ImpSostQ97 = New DataColumn("I_ImpSostQ97", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ97)
            Me.dcI_ImpSostQ101_1 = New DataColumn("I_ImpSostQ101_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ101_1)
            Me.dcI_ImpSostQ101_2 = New DataColumn("I_ImpSostQ101_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ101_2)
            Me.dcI_ImpSostQ105 = New DataColumn("I_ImpSostQ105", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ105)
            Me.dcI_SalSostT39 = New DataColumn("I_SalSostT39", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT39)
            Me.dcI_SalSostT105T106_II = New DataColumn("I_SalSostT105T106_II", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT105T106_II)
            Me.dcI_SalSostT107T108 = New DataColumn("I_SalSostT107T108", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT107T108)
            Me.dcI_SostM_SezVII_I = New DataColumn("I_SostM_SezVII_I", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SostM_SezVII_I)
            ' ImpSost23_Q96 and ImpSost23_Q97 are separate from ImpSostQ96 and ImpSostQ97 added
            ' earlier. The table does not link their values, and the same holds for the Sup3_2
            ' columns that follow.
            Me.dcImpSost23_Q96 = New DataColumn("ImpSost23_Q96", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q96)
            Me.dcImpSost23_Q97 = New DataColumn("ImpSost23_Q97", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q97)
            Me.dcI_ImpSost23_Q96 = New DataColumn("I_ImpSost23_Q96", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSost23_Q96)
            Me.dcI_ImpSost23_Q97 = New DataColumn("I_ImpSost23_Q97", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSost23_Q97)
            Me.dcImpSostQ92Sup3_2 = New DataColumn("ImpSostQ92Sup3_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ92Sup3_2)
            Me.dcImpSostQ93Sup3_2 = New DataColumn("ImpSostQ93Sup3_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ93Sup3_2)
            Me.dcI_ImpSostQ92Sup3_2 = New DataColumn("I_ImpSostQ92Sup3_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ92Sup3_2)
            Me.dcI_ImpSostQ93Sup3_2 = New DataColumn("I_ImpSostQ93Sup3_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ93Sup3_2)
            ' Sys_NumArc has no "PK" marker, but it is the third key column in the constraint
            ' below. It must always be set, and it can hold at most 3 characters.
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' The table fills Sys_Identity itself. With seed 1 and step 1, a fresh table gives new
            ' rows 1, 2, 3 and so on. It is an Integer, so no value can exceed 2,147,483,647. It
            ' is not part of the unique constraint below, so nothing in the table rejects two rows
            ' with the same Sys_Identity.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            ' AllowDBNull false does not burden callers here, because AutoIncrement assigns a
            ' value when the row is created.
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_NumDic has no default and does not accept DBNull. A caller must set it on every
            ' new row before Rows.Add, or the add throws NoNullAllowedException.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' The last argument makes these three columns the table's primary key, which also sets
            ' AllowDBNull to false on ChiavePadre, ChiaveCustom and Sys_NumArc. Adding or editing
            ' a row so that all three values match another row throws ConstraintException, so one
            ' ChiavePadre and ChiaveCustom pair can appear only once per Sys_NumArc. String
            ' matching follows the table's CaseSensitive setting, which is false unless changed.
            ' The columns must already be in the collection, which is why this comes after every
            ' Columns.Add. A second constraint named Uqc750_035 on this table throws
            ' DuplicateNameException.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_035", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, true))
        End Sub
        
    End Class
    
End Class
