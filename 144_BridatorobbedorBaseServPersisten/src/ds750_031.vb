' Builds the schema of a typed ADO.NET table of 140 columns and gives typed access to its cells
' through a nested row class. InitClass creates each DataColumn once, keeps it in a field, adds it
' in a fixed order and then installs a three-column primary key, and the *Column properties hand
' those objects out. Row accessors reach a column object through dt750_031, use it to address the
' cell and pass its ColumnName to inherited helpers, so InitClass must have run before any
' accessor is used. Long and Decimal cells get a read-write property plus a read-only overload
' that forwards a bolNegative flag.
Option Explicit On
Option Strict Off
Option Infer On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_031
    Inherits DataSetBase
    

	Partial Public Class _750_031DataTable
		Inherits DataTableBase
		Implements System.Collections.IEnumerable


		'CostrutturaInitClass
		Private Sub InitClass()
			'struttura tabella
			Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
			' MaxLength applies only to string values and is enforced on assignment: a longer
			' string throws rather than being cut, so FLAG takes at most one character. Each
			' String column below carries its own limit in the same way, while the numeric columns
			' have none.
			Me.dcFLAG.MaxLength = 1
			' Columns.Add assigns ordinals in call order, so FLAG is ordinal 0 and the sequence of
			' Add calls fixes every later position. Moving or inserting a column shifts every
			' column after it, which matters to any code that reads ItemArray or fills rows by
			' position.
			Me.Columns.Add(Me.dcFLAG)
			' InitClass can run only once per table instance. A second pass would add DatVar and
			' the other names again, and the column collection rejects a repeated name with
			' DuplicateNameException, as the constraint collection does for the repeated
			' constraint name at the end.
			Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
			' DatVar is typed String, so the table checks only its length: "123456" fits the limit
			' of six, a seven-character value is refused, and no format is applied to the text.
			Me.dcDatVar.MaxLength = 6
			Me.Columns.Add(Me.dcDatVar)
			Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
			' OraVar accepts up to four characters of any content, so "1230" fits and "12300" is
			' refused on assignment.
			Me.dcOraVar.MaxLength = 4
			Me.Columns.Add(Me.dcOraVar)
			Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
			' FlagEdit, ordinal 3, is one of four single-character columns outside the Bar runs,
			' together with FLAG, Affranca and ForzaQuadro.
			Me.dcFlagEdit.MaxLength = 1
			Me.Columns.Add(Me.dcFlagEdit)
			Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
			' ChiavePadre, ordinal 4, is the first of the three columns of the primary key
			' installed at the end of InitClass. Joining that key also makes the column reject
			' DBNull, so every row needs a value here before it is added.
			Me.dcChiavePadre.MaxLength = 4
			' ExtendedProperties is a free-form bag that ADO.NET itself never consults, so this
			' "PK" entry only labels the column for code that reads it. Rows.Find and the
			' uniqueness check come from the UniqueConstraint added after all columns.
			Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
			Me.Columns.Add(Me.dcChiavePadre)
			Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
			' ChiaveCustom, ordinal 5, accepts up to three characters. With the four of
			' ChiavePadre, the two labelled key columns hold at most seven characters between
			' them.
			Me.dcChiaveCustom.MaxLength = 3
			' The custom key is the second column of the primary key, so Rows.Find expects bridator
			' value second, after ChiavePadre.
			Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
			Me.Columns.Add(Me.dcChiaveCustom)
			' Calc_EC is a Short (Int16), so the cell holds only whole numbers from -32768 to
			' 32767. A value outside that range cannot be converted into the column, and the
			' assignment fails.
			Me.dcCalc_EC = New DataColumn("Calc_EC", GetType(Short), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcCalc_EC)
			Me.dcAffranca = New DataColumn("Affranca", GetType(String), Nothing, System.Data.MappingType.Element)
			' Affranca, ordinal 7, holds a single character and is the last column before the
			' numbered groups begin.
			Me.dcAffranca.MaxLength = 1
			Me.Columns.Add(Me.dcAffranca)
			' Nineteen groups, EC1 to EC19, follow, each adding five Long (Int64) columns in the
			' order EccPreg, Dec, ValCiv, ValFis, EccResidua. Group n therefore starts at ordinal
			' 8 + 5 × (n − 1): EC1 spans 8 to 12, EC2 spans 13 to 17 and EC19 spans 98 to 102.
			Me.dcEC1_EccPreg = New DataColumn("EC1_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			' No group column sets AllowDBNull or DefaultValue, so each of these cells starts as
			' DBNull in a new row. What a reader gets for such a cell is decided by the
			' GetFieldLong helper, not by the table.
			Me.Columns.Add(Me.dcEC1_EccPreg)
			Me.dcEC1_Dec = New DataColumn("EC1_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC1_Dec)
			Me.dcEC1_ValCiv = New DataColumn("EC1_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC1_ValCiv)
			Me.dcEC1_ValFis = New DataColumn("EC1_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC1_ValFis)
			Me.dcEC1_EccResidua = New DataColumn("EC1_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC1_EccResidua)
			' EC2 starts at 8 + 5 × 1 = 13, so EC2_EccPreg is ordinal 13. EC2_Dec, the first
			' column given a row accessor below, is ordinal 14.
			Me.dcEC2_EccPreg = New DataColumn("EC2_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC2_EccPreg)
			Me.dcEC2_Dec = New DataColumn("EC2_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC2_Dec)
			Me.dcEC2_ValCiv = New DataColumn("EC2_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC2_ValCiv)
			Me.dcEC2_ValFis = New DataColumn("EC2_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC2_ValFis)
			Me.dcEC2_EccResidua = New DataColumn("EC2_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC2_EccResidua)
			' EC3 starts at 8 + 5 × 2 = 18, so its five columns take ordinals 18 to 22.
			Me.dcEC3_EccPreg = New DataColumn("EC3_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC3_EccPreg)
			Me.dcEC3_Dec = New DataColumn("EC3_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC3_Dec)
			Me.dcEC3_ValCiv = New DataColumn("EC3_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC3_ValCiv)
			Me.dcEC3_ValFis = New DataColumn("EC3_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC3_ValFis)
			Me.dcEC3_EccResidua = New DataColumn("EC3_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC3_EccResidua)
			' EC4 starts at ordinal 23. Its extra Long column EC4_EccResMarchi is added much
			' later, at ordinal 110, not beside these five.
			Me.dcEC4_EccPreg = New DataColumn("EC4_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC4_EccPreg)
			Me.dcEC4_Dec = New DataColumn("EC4_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC4_Dec)
			Me.dcEC4_ValCiv = New DataColumn("EC4_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC4_ValCiv)
			Me.dcEC4_ValFis = New DataColumn("EC4_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC4_ValFis)
			Me.dcEC4_EccResidua = New DataColumn("EC4_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC4_EccResidua)
			Me.dcEC5_EccPreg = New DataColumn("EC5_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC5_EccPreg)
			Me.dcEC5_Dec = New DataColumn("EC5_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC5_Dec)
			Me.dcEC5_ValCiv = New DataColumn("EC5_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC5_ValCiv)
			Me.dcEC5_ValFis = New DataColumn("EC5_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC5_ValFis)
			Me.dcEC5_EccResidua = New DataColumn("EC5_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC5_EccResidua)
			' EC6 starts at 8 + 5 × 5 = 33 and ends with EC6_EccResidua at 37. Like EC4, it has an
			' EccResMarchi column further down, at ordinal 111.
			Me.dcEC6_EccPreg = New DataColumn("EC6_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC6_EccPreg)
			Me.dcEC6_Dec = New DataColumn("EC6_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC6_Dec)
			Me.dcEC6_ValCiv = New DataColumn("EC6_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC6_ValCiv)
			Me.dcEC6_ValFis = New DataColumn("EC6_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC6_ValFis)
			Me.dcEC6_EccResidua = New DataColumn("EC6_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC6_EccResidua)
			Me.dcEC7_EccPreg = New DataColumn("EC7_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC7_EccPreg)
			Me.dcEC7_Dec = New DataColumn("EC7_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC7_Dec)
			Me.dcEC7_ValCiv = New DataColumn("EC7_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC7_ValCiv)
			Me.dcEC7_ValFis = New DataColumn("EC7_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC7_ValFis)
			Me.dcEC7_EccResidua = New DataColumn("EC7_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC7_EccResidua)
			' EC8 starts at 8 + 5 × 7 = 43. Groups EC8 to EC11 each also get a Long Man column and
			' a one-character Bar column, both added after TipoInsSezI rather than here.
			Me.dcEC8_EccPreg = New DataColumn("EC8_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC8_EccPreg)
			Me.dcEC8_Dec = New DataColumn("EC8_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC8_Dec)
			Me.dcEC8_ValCiv = New DataColumn("EC8_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC8_ValCiv)
			Me.dcEC8_ValFis = New DataColumn("EC8_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC8_ValFis)
			Me.dcEC8_EccResidua = New DataColumn("EC8_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC8_EccResidua)
			Me.dcEC9_EccPreg = New DataColumn("EC9_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC9_EccPreg)
			Me.dcEC9_Dec = New DataColumn("EC9_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC9_Dec)
			Me.dcEC9_ValCiv = New DataColumn("EC9_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC9_ValCiv)
			Me.dcEC9_ValFis = New DataColumn("EC9_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC9_ValFis)
			Me.dcEC9_EccResidua = New DataColumn("EC9_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC9_EccResidua)
			Me.dcEC10_EccPreg = New DataColumn("EC10_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC10_EccPreg)
			Me.dcEC10_Dec = New DataColumn("EC10_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC10_Dec)
			Me.dcEC10_ValCiv = New DataColumn("EC10_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC10_ValCiv)
			Me.dcEC10_ValFis = New DataColumn("EC10_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC10_ValFis)
			Me.dcEC10_EccResidua = New DataColumn("EC10_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC10_EccResidua)
			' EC11 takes ordinals 58 to 62. EC12, added next at 63 to 67, is a group with no Man
			' or Bar column.
			Me.dcEC11_EccPreg = New DataColumn("EC11_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC11_EccPreg)
			Me.dcEC11_Dec = New DataColumn("EC11_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC11_Dec)
			Me.dcEC11_ValCiv = New DataColumn("EC11_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC11_ValCiv)
			Me.dcEC11_ValFis = New DataColumn("EC11_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC11_ValFis)
			Me.dcEC11_EccResidua = New DataColumn("EC11_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC11_EccResidua)
			Me.dcEC12_EccPreg = New DataColumn("EC12_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC12_EccPreg)
			Me.dcEC12_Dec = New DataColumn("EC12_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC12_Dec)
			Me.dcEC12_ValCiv = New DataColumn("EC12_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC12_ValCiv)
			Me.dcEC12_ValFis = New DataColumn("EC12_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC12_ValFis)
			Me.dcEC12_EccResidua = New DataColumn("EC12_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC12_EccResidua)
			' EC13 starts at 8 + 5 × 12 = 68. Groups EC13 to EC18 again get Man and Bar columns
			' further down.
			Me.dcEC13_EccPreg = New DataColumn("EC13_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC13_EccPreg)
			Me.dcEC13_Dec = New DataColumn("EC13_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC13_Dec)
			Me.dcEC13_ValCiv = New DataColumn("EC13_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC13_ValCiv)
			Me.dcEC13_ValFis = New DataColumn("EC13_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC13_ValFis)
			Me.dcEC13_EccResidua = New DataColumn("EC13_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC13_EccResidua)
			Me.dcEC14_EccPreg = New DataColumn("EC14_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC14_EccPreg)
			Me.dcEC14_Dec = New DataColumn("EC14_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC14_Dec)
			Me.dcEC14_ValCiv = New DataColumn("EC14_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC14_ValCiv)
			Me.dcEC14_ValFis = New DataColumn("EC14_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC14_ValFis)
			Me.dcEC14_EccResidua = New DataColumn("EC14_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC14_EccResidua)
			' EC15 starts at 8 + 5 × 14 = 78, so EC15_ValCiv, the first accessor of the
			' MyBase-qualified block of the row class, addresses ordinal 80.
			Me.dcEC15_EccPreg = New DataColumn("EC15_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC15_EccPreg)
			Me.dcEC15_Dec = New DataColumn("EC15_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC15_Dec)
			Me.dcEC15_ValCiv = New DataColumn("EC15_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC15_ValCiv)
			Me.dcEC15_ValFis = New DataColumn("EC15_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC15_ValFis)
			Me.dcEC15_EccResidua = New DataColumn("EC15_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC15_EccResidua)
			Me.dcEC16_EccPreg = New DataColumn("EC16_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC16_EccPreg)
			Me.dcEC16_Dec = New DataColumn("EC16_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC16_Dec)
			Me.dcEC16_ValCiv = New DataColumn("EC16_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC16_ValCiv)
			Me.dcEC16_ValFis = New DataColumn("EC16_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC16_ValFis)
			Me.dcEC16_EccResidua = New DataColumn("EC16_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC16_EccResidua)
			Me.dcEC17_EccPreg = New DataColumn("EC17_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC17_EccPreg)
			Me.dcEC17_Dec = New DataColumn("EC17_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC17_Dec)
			Me.dcEC17_ValCiv = New DataColumn("EC17_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC17_ValCiv)
			Me.dcEC17_ValFis = New DataColumn("EC17_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC17_ValFis)
			Me.dcEC17_EccResidua = New DataColumn("EC17_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC17_EccResidua)
			Me.dcEC18_EccPreg = New DataColumn("EC18_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC18_EccPreg)
			Me.dcEC18_Dec = New DataColumn("EC18_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC18_Dec)
			Me.dcEC18_ValCiv = New DataColumn("EC18_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC18_ValCiv)
			Me.dcEC18_ValFis = New DataColumn("EC18_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC18_ValFis)
			Me.dcEC18_EccResidua = New DataColumn("EC18_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC18_EccResidua)
			' EC19 is the last group: 8 + 5 × 18 = 98, ending with EC19_EccResidua at ordinal 102.
			' It gets no Bar or Man column.
			Me.dcEC19_EccPreg = New DataColumn("EC19_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC19_EccPreg)
			Me.dcEC19_Dec = New DataColumn("EC19_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC19_Dec)
			Me.dcEC19_ValCiv = New DataColumn("EC19_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC19_ValCiv)
			Me.dcEC19_ValFis = New DataColumn("EC19_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC19_ValFis)
			Me.dcEC19_EccResidua = New DataColumn("EC19_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC19_EccResidua)
			' TipoInsSezI comes right after the groups at ordinal 103. Like Calc_EC, it is a Short
			' limited to -32768 to 32767.
			Me.dcTipoInsSezI = New DataColumn("TipoInsSezI", GetType(Short), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcTipoInsSezI)
			' The one-character Bar columns start here, for EC1 to EC6, at ordinals 104 to 109.
			' Because they follow all the groups, a group's columns are not contiguous, and code
			' walking a group by ordinal cannot expect its Bar right after EccResidua.
			Me.dcEC1_Bar = New DataColumn("EC1_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC1_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC1_Bar)
			Me.dcEC2_Bar = New DataColumn("EC2_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC2_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC2_Bar)
			Me.dcEC3_Bar = New DataColumn("EC3_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC3_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC3_Bar)
			Me.dcEC4_Bar = New DataColumn("EC4_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC4_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC4_Bar)
			Me.dcEC5_Bar = New DataColumn("EC5_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC5_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC5_Bar)
			Me.dcEC6_Bar = New DataColumn("EC6_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC6_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC6_Bar)
			' EccResMarchi columns are added for EC4 and EC6 alone, at ordinals 110 and 111, and
			' are Long like the group columns.
			Me.dcEC4_EccResMarchi = New DataColumn("EC4_EccResMarchi", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC4_EccResMarchi)
			Me.dcEC6_EccResMarchi = New DataColumn("EC6_EccResMarchi", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC6_EccResMarchi)
			' Man columns for EC8 to EC11 take ordinals 112 to 115, and their Bar columns take 116
			' to 119. Each Man is Long and each Bar is a one-character string.
			Me.dcEC8_Man = New DataColumn("EC8_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC8_Man)
			Me.dcEC9_Man = New DataColumn("EC9_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC9_Man)
			Me.dcEC10_Man = New DataColumn("EC10_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC10_Man)
			Me.dcEC11_Man = New DataColumn("EC11_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC11_Man)
			Me.dcEC8_Bar = New DataColumn("EC8_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC8_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC8_Bar)
			Me.dcEC9_Bar = New DataColumn("EC9_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC9_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC9_Bar)
			Me.dcEC10_Bar = New DataColumn("EC10_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC10_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC10_Bar)
			Me.dcEC11_Bar = New DataColumn("EC11_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC11_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC11_Bar)
			' The pattern repeats for EC13 to EC18: Man columns at ordinals 120 to 125, then Bar
			' columns at 126 to 131, the last of the group-related columns.
			Me.dcEC13_Man = New DataColumn("EC13_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC13_Man)
			Me.dcEC14_Man = New DataColumn("EC14_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC14_Man)
			Me.dcEC15_Man = New DataColumn("EC15_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC15_Man)
			Me.dcEC16_Man = New DataColumn("EC16_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC16_Man)
			Me.dcEC17_Man = New DataColumn("EC17_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC17_Man)
			Me.dcEC18_Man = New DataColumn("EC18_Man", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC18_Man)
			Me.dcEC13_Bar = New DataColumn("EC13_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC13_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC13_Bar)
			Me.dcEC14_Bar = New DataColumn("EC14_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC14_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC14_Bar)
			Me.dcEC15_Bar = New DataColumn("EC15_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC15_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC15_Bar)
			Me.dcEC16_Bar = New DataColumn("EC16_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC16_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC16_Bar)
			Me.dcEC17_Bar = New DataColumn("EC17_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC17_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC17_Bar)
			Me.dcEC18_Bar = New DataColumn("EC18_Bar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEC18_Bar.MaxLength = 1
			Me.Columns.Add(Me.dcEC18_Bar)
			' Four Decimal columns follow at ordinals 132 to 135. Decimal keeps base-10 fractions
			' exact, whereas every group column above holds only whole numbers. These cells have
			' no length limit and start as DBNull in a new row.
			Me.dcImpoBeniCedDiCui = New DataColumn("ImpoBeniCedDiCui", GetType(Decimal), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcImpoBeniCedDiCui)
			Me.dcImpSostCorr = New DataColumn("ImpSostCorr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcImpSostCorr)
			Me.dcImpSostIres = New DataColumn("ImpSostIres", GetType(Decimal), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcImpSostIres)
			Me.dcDiCuiRidRate = New DataColumn("DiCuiRidRate", GetType(Decimal), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcDiCuiRidRate)
			Me.dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, System.Data.MappingType.Element)
			' ForzaQuadro, ordinal 136, takes a single character like FLAG and is read back
			' through GetFieldString, not a numeric helper.
			Me.dcForzaQuadro.MaxLength = 1
			Me.Columns.Add(Me.dcForzaQuadro)
			Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
			' Sys_NumArc, ordinal 137 and at most three characters, is the third column of the
			' primary key built below. Yet only ChiavePadre and ChiaveCustom carry the "PK"
			' extended property, so code that finds key columns through that property sees two of
			' the three.
			Me.dcSys_NumArc.MaxLength = 3
			Me.Columns.Add(Me.dcSys_NumArc)
			Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
			' The identity column rejects DBNull. The rule is met without caller effort because
			' AutoIncrement fills the cell as soon as a row is created.
			Me.dcSys_Identity.AllowDBNull = False
			Me.dcSys_Identity.AutoIncrement = True
			' With seed 1 and step 1, the table numbers rows 1, 2, 3 in creation order. The
			' counter belongs to this DataTable instance, and a number is taken when NewRow
			' creates the row, so a row created but never added still consumes one and leaves a
			' gap.
			Me.dcSys_Identity.AutoIncrementSeed = 1
			Me.dcSys_Identity.AutoIncrementStep = 1
			Me.Columns.Add(Me.dcSys_Identity)
			Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
			' Sys_NumDic rejects DBNull yet has no default and no AutoIncrement, so it must be
			' assigned before Rows.Add. Adding a row with the cell still DBNull throws
			' NoNullAllowedException.
			Me.dcSys_NumDic.AllowDBNull = False
			Me.Columns.Add(Me.dcSys_NumDic)

			' The constraint comes after every Columns.Add because its columns must already belong
			' to this table. True makes it the primary key, ordered ChiavePadre, ChiaveCustom,
			' Sys_NumArc, so Rows.Find takes three values in that order and none of the three
			' cells may be DBNull. Rows keyed ("A1", "X", "001") and ("A1", "X", "002") coexist,
			' while a second ("A1", "X", "001") fails with ConstraintException as long as
			' constraints are enforced.
			Me.Constraints.Add(New UniqueConstraint("Uqc750_031", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))

		End Sub 'InitClass


		''' <summary>
		''' Each *Column property returns the DataColumn object stored by InitClass, the same
		''' instance every time, so it is Nothing until InitClass has run. Row accessors use it both
		''' to address the cell and to obtain the name handed to the helpers.
		''' </summary>
		Public ReadOnly Property FLAGColumn() As DataColumn
			Get
				Return Me.dcFLAG
			End Get
		End Property

		''' <summary>
		''' Callers can read DatVarColumn.MaxLength to learn the limit of six instead of repeating
		''' the number, so a change in InitClass reaches them automatically.
		''' </summary>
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

		''' <summary>
		''' The returned object's Ordinal reports 3, the position given by the order of the Add
		''' calls in InitClass.
		''' </summary>
		Public ReadOnly Property FlagEditColumn() As DataColumn
			Get
				Return Me.dcFlagEdit
			End Get
		End Property

		''' <summary>
		''' Callers get the live key column, not a description of it, so changing its settings, such
		''' as MaxLength, applies at once to every row of the table.
		''' </summary>
		Public ReadOnly Property ChiavePadreColumn() As DataColumn
			Get
				Return Me.dcChiavePadre
			End Get
		End Property

		''' <summary>
		''' After InitClass, this object is also the second entry of the table's PrimaryKey array,
		''' between ChiavePadre and Sys_NumArc.
		''' </summary>
		Public ReadOnly Property ChiaveCustomColumn() As DataColumn
			Get
				Return Me.dcChiaveCustom
			End Get
		End Property

		''' <summary>
		''' Reading a cell through this column gives a boxed Int16 or DBNull, not a Long, because of
		''' the Short type chosen in InitClass.
		''' </summary>
		Public ReadOnly Property Calc_ECColumn() As DataColumn
			Get
				Return Me.dcCalc_EC
			End Get
		End Property

		Public ReadOnly Property AffrancaColumn() As DataColumn
			Get
				Return Me.dcAffranca
			End Get
		End Property

		''' <summary>
		''' Ordinal 8, the first column of group EC1. The group's other column properties follow in
		''' the order InitClass added them.
		''' </summary>
		Public ReadOnly Property EC1_EccPregColumn() As DataColumn
			Get
				Return Me.dcEC1_EccPreg
			End Get
		End Property

		Public ReadOnly Property EC1_DecColumn() As DataColumn
			Get
				Return Me.dcEC1_Dec
			End Get
		End Property

		''' <summary>
		''' EC1_ValCiv sits at ordinal 10, the middle member of the five EC1 columns.
		''' </summary>
		Public ReadOnly Property EC1_ValCivColumn() As DataColumn
			Get
				Return Me.dcEC1_ValCiv
			End Get
		End Property

		Public ReadOnly Property EC1_ValFisColumn() As DataColumn
			Get
				Return Me.dcEC1_ValFis
			End Get
		End Property

		Public ReadOnly Property EC1_EccResiduaColumn() As DataColumn
			Get
				Return Me.dcEC1_EccResidua
			End Get
		End Property

		''' <summary>
		''' Group EC2 starts here at ordinal 13. The row accessors from EC2_Dec onward locate their
		''' cells through these properties.
		''' </summary>
		Public ReadOnly Property EC2_EccPregColumn() As DataColumn
			Get
				Return Me.dcEC2_EccPreg
			End Get
		End Property

		Public ReadOnly Property EC2_DecColumn() As DataColumn
			Get
				Return Me.dcEC2_Dec
			End Get
		End Property

		Public ReadOnly Property EC2_ValCivColumn() As DataColumn
			Get
				Return Me.dcEC2_ValCiv
			End Get
		End Property

		Public ReadOnly Property EC2_ValFisColumn() As DataColumn
			Get
				Return Me.dcEC2_ValFis
			End Get
		End Property

		''' <summary>
		''' Ordinal 17, the EccResidua column that closes group EC2 and the cell read by both
		''' EC2_EccResidua accessors.
		''' </summary>
		Public ReadOnly Property EC2_EccResiduaColumn() As DataColumn
			Get
				Return Me.dcEC2_EccResidua
			End Get
		End Property

		''' <summary>
		''' EC3_EccPreg, ordinal 18, is the column that the EC3_EccPreg row accessors address
		''' through dt750_031.
		''' </summary>
		Public ReadOnly Property EC3_EccPregColumn() As DataColumn
			Get
				Return Me.dcEC3_EccPreg
			End Get
		End Property

		Public ReadOnly Property EC3_DecColumn() As DataColumn
			Get
				Return Me.dcEC3_Dec
			End Get
		End Property

		Public ReadOnly Property EC3_ValCivColumn() As DataColumn
			Get
				Return Me.dcEC3_ValCiv
			End Get
		End Property

		Public ReadOnly Property EC3_ValFisColumn() As DataColumn
			Get
				Return Me.dcEC3_ValFis
			End Get
		End Property

		''' <summary>
		''' Ordinal 22, the last EC3 column. The EC3_EccResidua accessors reach it through this
		''' property.
		''' </summary>
		Public ReadOnly Property EC3_EccResiduaColumn() As DataColumn
			Get
				Return Me.dcEC3_EccResidua
			End Get
		End Property
	End Class

End Class

Partial Public Class ds750_031

	Inherits DataSetBase

	Partial Public Class _750_031Row
		Inherits DataRowBase

		''' <summary>
		''' EC2_Dec addresses ordinal 14. Its setter gives SetField the current cell, the new value
		''' and the column name. Its getter reads the cell, calls GetFieldLong with the flag fixed
		''' at False, and stores the cell back.
		''' </summary>
		Public Property EC2_Dec() As Long
			Set(ByVal Value As Long)
				' The first argument is the current cell value, not the column. If SetField
				' declares that parameter ByRef, Visual Basic copies bridator final value back into
				' Me(column) after the call.
				SetField(Me(Me.dt750_031.EC2_DecColumn), Value, Me.dt750_031.EC2_DecColumn.ColumnName)
			End Set

			Get

				' The cell is copied into a local Object so that the very value passed to
				' GetFieldLong can be written back afterwards. The result assigned to the property
				' name becomes the getter's return value once End Get is reached.
				Dim obj As Object = Me(Me.dt750_031.EC2_DecColumn)
				EC2_Dec = GetFieldLong(obj, Me.dt750_031.EC2_DecColumn.ColumnName, False)
				' This assignment runs on every read, so reading the property is also a write to
				' the row and fires the table's column-change events as a setter would. If
				' GetFieldLong takes obj ByRef and replaces it, the replacement is what gets
				' stored.
				Me(Me.dt750_031.EC2_DecColumn) = obj


			End Get

		End Property

		''' <summary>
		''' This overload is selected by bridator argument alone, so EC2_Dec and EC2_Dec(True) are
		''' different members under one name. It is read-only, so writes always go through the
		''' parameterless property.
		''' </summary>
		Public ReadOnly Property EC2_Dec(ByVal bolNegative As Boolean) As Long
			Get

				' Same read and write-back as the parameterless getter, with the caller's
				' bolNegative forwarded in place of False. Assigning to EC2_Dec inside this
				' overload sets this overload's own return value, not the other property's.
				Dim obj As Object = Me(Me.dt750_031.EC2_DecColumn)
				EC2_Dec = GetFieldLong(obj, Me.dt750_031.EC2_DecColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC2_DecColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC2_ValCiv, ordinal 15, repeats the EC2_Dec pattern with only the column reference
		''' changed. A change to that pattern has to be copied to each sibling accessor to keep them
		''' alike.
		''' </summary>
		Public Property EC2_ValCiv() As Long
			Set(ByVal Value As Long)
				' Value arrives as a Long, the same Int64 type the column was created with, so
				' SetField gets it without any narrowing.
				SetField(Me(Me.dt750_031.EC2_ValCivColumn), Value, Me.dt750_031.EC2_ValCivColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_ValCivColumn)
				EC2_ValCiv = GetFieldLong(obj, Me.dt750_031.EC2_ValCivColumn.ColumnName, False)
				Me(Me.dt750_031.EC2_ValCivColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC2_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_ValCivColumn)
				' row.EC2_ValCiv(True) evaluates to GetFieldLong(cell at ordinal 15, "EC2_ValCiv",
				' True) and then stores the cell back.
				EC2_ValCiv = GetFieldLong(obj, Me.dt750_031.EC2_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC2_ValCivColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC2_ValFis, ordinal 16. Because every getter in this block writes its cell back, reading
		''' five accessors of an unchanged row performs five assignments to it.
		''' </summary>
		Public Property EC2_ValFis() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC2_ValFisColumn), Value, Me.dt750_031.EC2_ValFisColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_ValFisColumn)
				EC2_ValFis = GetFieldLong(obj, Me.dt750_031.EC2_ValFisColumn.ColumnName, False)
				Me(Me.dt750_031.EC2_ValFisColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC2_ValFis(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_ValFisColumn)
				EC2_ValFis = GetFieldLong(obj, Me.dt750_031.EC2_ValFisColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC2_ValFisColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC2_EccResidua closes group EC2 at ordinal 17. The next accessor starts group EC3 at
		''' ordinal 18.
		''' </summary>
		Public Property EC2_EccResidua() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC2_EccResiduaColumn), Value, Me.dt750_031.EC2_EccResiduaColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_EccResiduaColumn)
				EC2_EccResidua = GetFieldLong(obj, Me.dt750_031.EC2_EccResiduaColumn.ColumnName, False)
				Me(Me.dt750_031.EC2_EccResiduaColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC2_EccResidua(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_EccResiduaColumn)
				EC2_EccResidua = GetFieldLong(obj, Me.dt750_031.EC2_EccResiduaColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC2_EccResiduaColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Group EC3 begins here at ordinal 18. Each group column has its own read-write property
		''' and flagged overload, so adding a column to a group means adding both members in the
		''' same shape.
		''' </summary>
		Public Property EC3_EccPreg() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_EccPregColumn), Value, Me.dt750_031.EC3_EccPregColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_EccPregColumn)
				EC3_EccPreg = GetFieldLong(obj, Me.dt750_031.EC3_EccPregColumn.ColumnName, False)
				Me(Me.dt750_031.EC3_EccPregColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_EccPreg(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_EccPregColumn)
				EC3_EccPreg = GetFieldLong(obj, Me.dt750_031.EC3_EccPregColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_EccPregColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC3_Dec addresses ordinal 19. row.EC3_Dec = 7 becomes SetField(cell at ordinal 19, 7,
		''' "EC3_Dec").
		''' </summary>
		Public Property EC3_Dec() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_DecColumn), Value, Me.dt750_031.EC3_DecColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_DecColumn)
				EC3_Dec = GetFieldLong(obj, Me.dt750_031.EC3_DecColumn.ColumnName, False)
				Me(Me.dt750_031.EC3_DecColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_Dec(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_DecColumn)
				EC3_Dec = GetFieldLong(obj, Me.dt750_031.EC3_DecColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_DecColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC3_ValCiv, ordinal 20. The getter passes False, so only the overload below can ask
		''' GetFieldLong for the flagged reading of this cell.
		''' </summary>
		Public Property EC3_ValCiv() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_ValCivColumn), Value, Me.dt750_031.EC3_ValCivColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_ValCivColumn)
				EC3_ValCiv = GetFieldLong(obj, Me.dt750_031.EC3_ValCivColumn.ColumnName, False)
				Me(Me.dt750_031.EC3_ValCivColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_ValCivColumn)
				EC3_ValCiv = GetFieldLong(obj, Me.dt750_031.EC3_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_ValCivColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC3_ValFis, ordinal 21, keeps the local-copy and write-back sequence used throughout
		''' this block.
		''' </summary>
		Public Property EC3_ValFis() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_ValFisColumn), Value, Me.dt750_031.EC3_ValFisColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_ValFisColumn)
				EC3_ValFis = GetFieldLong(obj, Me.dt750_031.EC3_ValFisColumn.ColumnName, False)
				Me(Me.dt750_031.EC3_ValFisColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_ValFis(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_ValFisColumn)
				EC3_ValFis = GetFieldLong(obj, Me.dt750_031.EC3_ValFisColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_ValFisColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Each period keeps bridator own EccResidua column, and nothing in this class links one
		''' period's value to another's.
		''' </summary>
		Public Property EC3_EccResidua() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_EccResiduaColumn), Value, Me.dt750_031.EC3_EccResiduaColumn.ColumnName)
			End Set

			Get

				' EC3_EccResidua reads ordinal 22, the last column of group EC3, and writes it
				' back like the other getters here.
				Dim obj As Object = Me(Me.dt750_031.EC3_EccResiduaColumn)
				EC3_EccResidua = GetFieldLong(obj, Me.dt750_031.EC3_EccResiduaColumn.ColumnName, False)
				Me(Me.dt750_031.EC3_EccResiduaColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_EccResidua(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_EccResiduaColumn)
				EC3_EccResidua = GetFieldLong(obj, Me.dt750_031.EC3_EccResiduaColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_EccResiduaColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Group EC4 starts at ordinal 23. Its EC4_EccResMarchi column at ordinal 110 is a separate
		''' cell that these accessors never read or write.
		''' </summary>
		Public Property EC4_EccPreg() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_EccPregColumn), Value, Me.dt750_031.EC4_EccPregColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_EccPregColumn)
				EC4_EccPreg = GetFieldLong(obj, Me.dt750_031.EC4_EccPregColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_EccPregColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_EccPreg(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_EccPregColumn)
				EC4_EccPreg = GetFieldLong(obj, Me.dt750_031.EC4_EccPregColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_EccPregColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC4_Dec, ordinal 24. row.EC4_Dec(True) makes the same GetFieldLong call as this getter,
		''' except that the flag is True.
		''' </summary>
		Public Property EC4_Dec() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_DecColumn), Value, Me.dt750_031.EC4_DecColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_DecColumn)
				EC4_Dec = GetFieldLong(obj, Me.dt750_031.EC4_DecColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_DecColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_Dec(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_DecColumn)
				EC4_Dec = GetFieldLong(obj, Me.dt750_031.EC4_DecColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_DecColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC4_ValCiv addresses ordinal 25. Because the getter assigns the cell, reading it inside
		''' a ColumnChanged handler for this same column raises ColumnChanged again.
		''' </summary>
		Public Property EC4_ValCiv() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_ValCivColumn), Value, Me.dt750_031.EC4_ValCivColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_ValCivColumn)
				EC4_ValCiv = GetFieldLong(obj, Me.dt750_031.EC4_ValCivColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_ValCivColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_ValCivColumn)
				EC4_ValCiv = GetFieldLong(obj, Me.dt750_031.EC4_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_ValCivColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC4_ValFis, ordinal 26. The local obj is typed Object because the cell may hold either a
		''' boxed Long or DBNull.
		''' </summary>
		Public Property EC4_ValFis() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_ValFisColumn), Value, Me.dt750_031.EC4_ValFisColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_ValFisColumn)
				EC4_ValFis = GetFieldLong(obj, Me.dt750_031.EC4_ValFisColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_ValFisColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_ValFis(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_ValFisColumn)
				EC4_ValFis = GetFieldLong(obj, Me.dt750_031.EC4_ValFisColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_ValFisColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC4_EccResidua, ordinal 27, ends group EC4. The next accessor moves to EC5 at ordinal
		''' 28.
		''' </summary>
		Public Property EC4_EccResidua() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_EccResiduaColumn), Value, Me.dt750_031.EC4_EccResiduaColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_EccResiduaColumn)
				EC4_EccResidua = GetFieldLong(obj, Me.dt750_031.EC4_EccResiduaColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_EccResiduaColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_EccResidua(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_EccResiduaColumn)
				EC4_EccResidua = GetFieldLong(obj, Me.dt750_031.EC4_EccResiduaColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_EccResiduaColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Group EC5 occupies ordinals 28 to 32. Its only extra column is EC5_Bar at ordinal 108,
		''' which these accessors do not address.
		''' </summary>
		Public Property EC5_EccPreg() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_EccPregColumn), Value, Me.dt750_031.EC5_EccPregColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_EccPregColumn)
				EC5_EccPreg = GetFieldLong(obj, Me.dt750_031.EC5_EccPregColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_EccPregColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_EccPreg(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_EccPregColumn)
				EC5_EccPreg = GetFieldLong(obj, Me.dt750_031.EC5_EccPregColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_EccPregColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC5_Dec, ordinal 29. Because the property type is Long, the setter can never hand
		''' SetField DBNull: assigning Nothing gives Value the Long default 0.
		''' </summary>
		Public Property EC5_Dec() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_DecColumn), Value, Me.dt750_031.EC5_DecColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_DecColumn)
				EC5_Dec = GetFieldLong(obj, Me.dt750_031.EC5_DecColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_DecColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_Dec(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_DecColumn)
				EC5_Dec = GetFieldLong(obj, Me.dt750_031.EC5_DecColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_DecColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC5_ValCiv addresses ordinal 30, the middle column of group EC5.
		''' </summary>
		Public Property EC5_ValCiv() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_ValCivColumn), Value, Me.dt750_031.EC5_ValCivColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_ValCivColumn)
				EC5_ValCiv = GetFieldLong(obj, Me.dt750_031.EC5_ValCivColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_ValCivColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_ValCivColumn)
				EC5_ValCiv = GetFieldLong(obj, Me.dt750_031.EC5_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_ValCivColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC5_ValFis, ordinal 31. Like every getter in this block, it finishes by assigning the
		''' cell it just read.
		''' </summary>
		Public Property EC5_ValFis() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_ValFisColumn), Value, Me.dt750_031.EC5_ValFisColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_ValFisColumn)
				EC5_ValFis = GetFieldLong(obj, Me.dt750_031.EC5_ValFisColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_ValFisColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_ValFis(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_ValFisColumn)
				EC5_ValFis = GetFieldLong(obj, Me.dt750_031.EC5_ValFisColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_ValFisColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC5_EccResidua, ordinal 32, ends group EC5.
		''' </summary>
		Public Property EC5_EccResidua() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_EccResiduaColumn), Value, Me.dt750_031.EC5_EccResiduaColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_EccResiduaColumn)
				EC5_EccResidua = GetFieldLong(obj, Me.dt750_031.EC5_EccResiduaColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_EccResiduaColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_EccResidua(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_EccResiduaColumn)
				EC5_EccResidua = GetFieldLong(obj, Me.dt750_031.EC5_EccResiduaColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_EccResiduaColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Group EC6 starts at ordinal 33. EC6_EccPreg, EC6_Dec and EC6_ValCiv are in this block,
		''' while its ValFis and EccResidua accessors follow in the next block with a different
		''' getter shape.
		''' </summary>
		Public Property EC6_EccPreg() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC6_EccPregColumn), Value, Me.dt750_031.EC6_EccPregColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_EccPregColumn)
				EC6_EccPreg = GetFieldLong(obj, Me.dt750_031.EC6_EccPregColumn.ColumnName, False)
				Me(Me.dt750_031.EC6_EccPregColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC6_EccPreg(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_EccPregColumn)
				EC6_EccPreg = GetFieldLong(obj, Me.dt750_031.EC6_EccPregColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC6_EccPregColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC6_Dec addresses ordinal 34. row.EC6_Dec = 40 becomes SetField(cell at ordinal 34, 40,
		''' "EC6_Dec").
		''' </summary>
		Public Property EC6_Dec() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC6_DecColumn), Value, Me.dt750_031.EC6_DecColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_DecColumn)
				EC6_Dec = GetFieldLong(obj, Me.dt750_031.EC6_DecColumn.ColumnName, False)
				Me(Me.dt750_031.EC6_DecColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC6_Dec(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_DecColumn)
				EC6_Dec = GetFieldLong(obj, Me.dt750_031.EC6_DecColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC6_DecColumn) = obj


			End Get

		End Property

		Public Property EC6_ValCiv() As Long
			Set(ByVal Value As Long)
				' Any Long reaches SetField as given; this property applies no range check of bridator
				' own.
				SetField(Me(Me.dt750_031.EC6_ValCivColumn), Value, Me.dt750_031.EC6_ValCivColumn.ColumnName)
			End Set

			Get

				' EC6_ValCiv, ordinal 35, is the last accessor that copies the cell into a local
				' and writes it back. The next block passes the cell straight to the helper.
				Dim obj As Object = Me(Me.dt750_031.EC6_ValCivColumn)
				EC6_ValCiv = GetFieldLong(obj, Me.dt750_031.EC6_ValCivColumn.ColumnName, False)
				Me(Me.dt750_031.EC6_ValCivColumn) = obj


			End Get

		End Property

		''' <summary>
		''' row.EC6_ValCiv(True) evaluates to GetFieldLong(cell at ordinal 35, "EC6_ValCiv", True),
		''' followed by the write-back.
		''' </summary>
		Public ReadOnly Property EC6_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_ValCivColumn)
				EC6_ValCiv = GetFieldLong(obj, Me.dt750_031.EC6_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC6_ValCivColumn) = obj


			End Get

		End Property

	End Class

End Class

Partial Public Class ds750_031
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_031Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' EC6_ValFis, ordinal 36, starts a block whose getters pass the cell expression straight to
    ''' GetFieldlong, with no local copy and no explicit write-back. Visual Basic names ignore case,
    ''' so GetFieldlong here is the same member that the previous block calls as GetFieldLong.
    ''' </summary>
    Public Property EC6_ValFis() As Long
      Get
        ' The column object and bridator ColumnName come from the same table column, so the name passed
        ' on always matches the cell being read. Under Option Strict On, the result of
        ' GetFieldlong has to widen to Long with no explicit conversion.
        EC6_ValFis = GetFieldlong(Me(dt750_031.EC6_ValFisColumn), dt750_031.EC6_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        ' The setter passes the cell, the value and the name in the same order as the previous
        ' block. Listing Get before Set in this block has no effect on behaviour.
        SetField(Me(dt750_031.EC6_ValFisColumn), Value, dt750_031.EC6_ValFisColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' row.EC6_ValFis(True) resolves here and evaluates GetFieldlong(cell at ordinal 36,
    ''' "EC6_ValFis", True).
    ''' </summary>
    Public ReadOnly Property EC6_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        EC6_ValFis = GetFieldlong(Me(dt750_031.EC6_ValFisColumn), dt750_031.EC6_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC6_EccResidua, ordinal 37, closes group EC6. That group's accessors are split across this
    ''' block and the previous one with different getter shapes, so a change to how EC6 is read has
    ''' to be made in both.
    ''' </summary>
    Public Property EC6_EccResidua() As Long
      Get
        EC6_EccResidua = GetFieldlong(Me(dt750_031.EC6_EccResiduaColumn), dt750_031.EC6_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC6_EccResiduaColumn), Value, dt750_031.EC6_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC6_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC6_EccResidua = GetFieldlong(Me(dt750_031.EC6_EccResiduaColumn), dt750_031.EC6_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Group EC7 occupies ordinals 38 to 42. row.EC7_EccPreg = 12 becomes SetField(cell at ordinal
    ''' 38, 12, "EC7_EccPreg"), and whatever happens to the value is decided inside SetField.
    ''' </summary>
    Public Property EC7_EccPreg() As Long
      Get
        EC7_EccPreg = GetFieldlong(Me(dt750_031.EC7_EccPregColumn), dt750_031.EC7_EccPregColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_EccPregColumn), Value, dt750_031.EC7_EccPregColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' row.EC7_EccPreg(False) makes exactly the GetFieldlong call the parameterless getter makes.
    ''' Only True changes what the helper is asked for.
    ''' </summary>
    Public ReadOnly Property EC7_EccPreg(ByVal bolNegative As Boolean) As Long
      Get
        EC7_EccPreg = GetFieldlong(Me(dt750_031.EC7_EccPregColumn), dt750_031.EC7_EccPregColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC7_Dec, ordinal 39. The getter assigns to the property name instead of using Return, and
    ''' with nothing after that line both forms give the same result.
    ''' </summary>
    Public Property EC7_Dec() As Long
      Get
        EC7_Dec = GetFieldlong(Me(dt750_031.EC7_DecColumn), dt750_031.EC7_DecColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_DecColumn), Value, dt750_031.EC7_DecColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC7_Dec(ByVal bolNegative As Boolean) As Long
      Get
        EC7_Dec = GetFieldlong(Me(dt750_031.EC7_DecColumn), dt750_031.EC7_DecColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC7_ValCiv, ordinal 40. Property and column are both Int64, so every value a caller can
    ''' pass, from -9,223,372,036,854,775,808 to 9,223,372,036,854,775,807, fits the cell's type.
    ''' </summary>
    Public Property EC7_ValCiv() As Long
      Get
        EC7_ValCiv = GetFieldlong(Me(dt750_031.EC7_ValCivColumn), dt750_031.EC7_ValCivColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_ValCivColumn), Value, dt750_031.EC7_ValCivColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC7_ValCiv(ByVal bolNegative As Boolean) As Long
      Get
        EC7_ValCiv = GetFieldlong(Me(dt750_031.EC7_ValCivColumn), dt750_031.EC7_ValCivColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC7_ValFis reads ordinal 41 and hands the cell, "EC7_ValFis" and False to GetFieldlong.
    ''' Under Option Strict Off, the helper's result converts implicitly to Long.
    ''' </summary>
    Public Property EC7_ValFis() As Long
      Get
        EC7_ValFis = GetFieldlong(Me(dt750_031.EC7_ValFisColumn), dt750_031.EC7_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_ValFisColumn), Value, dt750_031.EC7_ValFisColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC7_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        EC7_ValFis = GetFieldlong(Me(dt750_031.EC7_ValFisColumn), dt750_031.EC7_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC7_EccResidua, ordinal 42, ends group EC7. The next accessor moves to EC8 at ordinal 43.
    ''' </summary>
    Public Property EC7_EccResidua() As Long
      Get
        EC7_EccResidua = GetFieldlong(Me(dt750_031.EC7_EccResiduaColumn), dt750_031.EC7_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_EccResiduaColumn), Value, dt750_031.EC7_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC7_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC7_EccResidua = GetFieldlong(Me(dt750_031.EC7_EccResiduaColumn), dt750_031.EC7_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Group EC8, ordinals 43 to 47. Its Man and Bar cells at ordinals 112 and 116 are separate
    ''' columns that these five accessors never touch.
    ''' </summary>
    Public Property EC8_EccPreg() As Long
      Get
        EC8_EccPreg = GetFieldlong(Me(dt750_031.EC8_EccPregColumn), dt750_031.EC8_EccPregColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_EccPregColumn), Value, dt750_031.EC8_EccPregColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_EccPreg(ByVal bolNegative As Boolean) As Long
      Get
        EC8_EccPreg = GetFieldlong(Me(dt750_031.EC8_EccPregColumn), dt750_031.EC8_EccPregColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC8_Dec, ordinal 44. row.EC8_Dec = 250 calls SetField(cell at ordinal 44, 250, "EC8_Dec").
    ''' </summary>
    Public Property EC8_Dec() As Long
      Get
        EC8_Dec = GetFieldlong(Me(dt750_031.EC8_DecColumn), dt750_031.EC8_DecColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_DecColumn), Value, dt750_031.EC8_DecColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_Dec(ByVal bolNegative As Boolean) As Long
      Get
        EC8_Dec = GetFieldlong(Me(dt750_031.EC8_DecColumn), dt750_031.EC8_DecColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC8_ValCiv, ordinal 45. Its flagged overload below is the way to pass True to GetFieldlong
    ''' for this cell.
    ''' </summary>
    Public Property EC8_ValCiv() As Long
      Get
        EC8_ValCiv = GetFieldlong(Me(dt750_031.EC8_ValCivColumn), dt750_031.EC8_ValCivColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_ValCivColumn), Value, dt750_031.EC8_ValCivColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_ValCiv(ByVal bolNegative As Boolean) As Long
      Get
        EC8_ValCiv = GetFieldlong(Me(dt750_031.EC8_ValCivColumn), dt750_031.EC8_ValCivColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC8_ValFis addresses ordinal 46, one before the EccResidua column that closes the group.
    ''' </summary>
    Public Property EC8_ValFis() As Long
      Get
        EC8_ValFis = GetFieldlong(Me(dt750_031.EC8_ValFisColumn), dt750_031.EC8_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_ValFisColumn), Value, dt750_031.EC8_ValFisColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        EC8_ValFis = GetFieldlong(Me(dt750_031.EC8_ValFisColumn), dt750_031.EC8_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC8_EccResidua, ordinal 47, ends group EC8.
    ''' </summary>
    Public Property EC8_EccResidua() As Long
      Get
        EC8_EccResidua = GetFieldlong(Me(dt750_031.EC8_EccResiduaColumn), dt750_031.EC8_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_EccResiduaColumn), Value, dt750_031.EC8_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC8_EccResidua = GetFieldlong(Me(dt750_031.EC8_EccResiduaColumn), dt750_031.EC8_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Group EC9 starts at ordinal 48 (8 + 5 × 8). Its Man and Bar columns sit at 113 and 117.
    ''' </summary>
    Public Property EC9_EccPreg() As Long
      Get
        EC9_EccPreg = GetFieldlong(Me(dt750_031.EC9_EccPregColumn), dt750_031.EC9_EccPregColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_EccPregColumn), Value, dt750_031.EC9_EccPregColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_EccPreg(ByVal bolNegative As Boolean) As Long
      Get
        EC9_EccPreg = GetFieldlong(Me(dt750_031.EC9_EccPregColumn), dt750_031.EC9_EccPregColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC9_Dec, ordinal 49. row.EC9_Dec(True) evaluates GetFieldlong(cell at ordinal 49, "EC9_Dec",
    ''' True).
    ''' </summary>
    Public Property EC9_Dec() As Long
      Get
        EC9_Dec = GetFieldlong(Me(dt750_031.EC9_DecColumn), dt750_031.EC9_DecColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_DecColumn), Value, dt750_031.EC9_DecColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_Dec(ByVal bolNegative As Boolean) As Long
      Get
        EC9_Dec = GetFieldlong(Me(dt750_031.EC9_DecColumn), dt750_031.EC9_DecColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC9_ValCiv addresses ordinal 50.
    ''' </summary>
    Public Property EC9_ValCiv() As Long
      Get
        EC9_ValCiv = GetFieldlong(Me(dt750_031.EC9_ValCivColumn), dt750_031.EC9_ValCivColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_ValCivColumn), Value, dt750_031.EC9_ValCivColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_ValCiv(ByVal bolNegative As Boolean) As Long
      Get
        EC9_ValCiv = GetFieldlong(Me(dt750_031.EC9_ValCivColumn), dt750_031.EC9_ValCivColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC9_ValFis addresses ordinal 51. Like its neighbours, it takes both cell and name from the
    ''' one DataColumn returned by dt750_031.
    ''' </summary>
    Public Property EC9_ValFis() As Long
      Get
        EC9_ValFis = GetFieldlong(Me(dt750_031.EC9_ValFisColumn), dt750_031.EC9_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_ValFisColumn), Value, dt750_031.EC9_ValFisColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        EC9_ValFis = GetFieldlong(Me(dt750_031.EC9_ValFisColumn), dt750_031.EC9_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC9_EccResidua, ordinal 52, ends group EC9.
    ''' </summary>
    Public Property EC9_EccResidua() As Long
      Get
        EC9_EccResidua = GetFieldlong(Me(dt750_031.EC9_EccResiduaColumn), dt750_031.EC9_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_EccResiduaColumn), Value, dt750_031.EC9_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC9_EccResidua = GetFieldlong(Me(dt750_031.EC9_EccResiduaColumn), dt750_031.EC9_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC10 is the last group in this row. Bridator five columns follow the same pair of property and
    ''' read-only overload as EC7 to EC9.
    ''' </summary>
    Public Property EC10_EccPreg() As Long
      Get
        ' Group EC10 starts at ordinal 53 (8 + 5 × 9) and ends at 57. Its Man and Bar columns are
        ' at 114 and 118.
        EC10_EccPreg = GetFieldlong(Me(dt750_031.EC10_EccPregColumn), dt750_031.EC10_EccPregColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_EccPregColumn), Value, dt750_031.EC10_EccPregColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_EccPreg(ByVal bolNegative As Boolean) As Long
      Get
        EC10_EccPreg = GetFieldlong(Me(dt750_031.EC10_EccPregColumn), dt750_031.EC10_EccPregColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC10_Dec, ordinal 54. row.EC10_Dec = 5 becomes SetField(cell at ordinal 54, 5, "EC10_Dec").
    ''' </summary>
    Public Property EC10_Dec() As Long
      Get
        EC10_Dec = GetFieldlong(Me(dt750_031.EC10_DecColumn), dt750_031.EC10_DecColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_DecColumn), Value, dt750_031.EC10_DecColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_Dec(ByVal bolNegative As Boolean) As Long
      Get
        EC10_Dec = GetFieldlong(Me(dt750_031.EC10_DecColumn), dt750_031.EC10_DecColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC10_ValCiv addresses ordinal 55.
    ''' </summary>
    Public Property EC10_ValCiv() As Long
      Get
        EC10_ValCiv = GetFieldlong(Me(dt750_031.EC10_ValCivColumn), dt750_031.EC10_ValCivColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_ValCivColumn), Value, dt750_031.EC10_ValCivColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_ValCiv(ByVal bolNegative As Boolean) As Long
      Get
        EC10_ValCiv = GetFieldlong(Me(dt750_031.EC10_ValCivColumn), dt750_031.EC10_ValCivColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC10_ValFis addresses ordinal 56.
    ''' </summary>
    Public Property EC10_ValFis() As Long
      Get
        EC10_ValFis = GetFieldlong(Me(dt750_031.EC10_ValFisColumn), dt750_031.EC10_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_ValFisColumn), Value, dt750_031.EC10_ValFisColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        EC10_ValFis = GetFieldlong(Me(dt750_031.EC10_ValFisColumn), dt750_031.EC10_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC10_EccResidua, ordinal 57, is the last cell of group EC10.
    ''' </summary>
    Public Property EC10_EccResidua() As Long
      Get
        EC10_EccResidua = GetFieldlong(Me(dt750_031.EC10_EccResiduaColumn), dt750_031.EC10_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_EccResiduaColumn), Value, dt750_031.EC10_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC10_EccResidua = GetFieldlong(Me(dt750_031.EC10_EccResiduaColumn), dt750_031.EC10_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property
  End Class


End Class

Partial Public Class ds750_031
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_031Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' EC15_ValCiv addresses ordinal 80. This block calls through MyBase, which binds
        ''' GetFieldlong, SetField and Item to the base class even if this row class declared
        ''' members of the same names; the unqualified calls in the other blocks would pick such
        ''' members first. Return also leaves the getter at once.
        ''' </summary>
        Public Property EC15_ValCiv() As Long
            Get
                ' The column object selects the cell, and bridator ColumnName is passed alongside the
                ' value rather than a literal string. Renaming a column in the table therefore
                ' keeps these calls in step without touching this file.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_ValCivColumn), dt750_031.EC15_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' row.EC15_ValCiv = 3 becomes SetField(cell at ordinal 80, 3, "EC15_ValCiv"), with
                ' MyBase.Item reading the cell through the base-class indexer.
                MyBase.SetField(MyBase.Item(dt750_031.EC15_ValCivColumn), Value, dt750_031.EC15_ValCivColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' row.EC15_ValCiv(True) evaluates GetFieldlong(cell at ordinal 80, "EC15_ValCiv", True).
        ''' </summary>
        Public ReadOnly Property EC15_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_ValCivColumn), dt750_031.EC15_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC15_ValFis addresses ordinal 81. Group EC15 also has EC15_Man at 122 and EC15_Bar at
        ''' 128, which these accessors do not use.
        ''' </summary>
        Public Property EC15_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_ValFisColumn), dt750_031.EC15_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC15_ValFisColumn), Value, dt750_031.EC15_ValFisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC15_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_ValFisColumn), dt750_031.EC15_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC15_EccResidua, ordinal 82, ends group EC15.
        ''' </summary>
        Public Property EC15_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_EccResiduaColumn), dt750_031.EC15_EccResiduaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC15_EccResiduaColumn), Value, dt750_031.EC15_EccResiduaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC15_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC15_EccResiduaColumn), dt750_031.EC15_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Group EC16 occupies ordinals 83 to 87, with EC16_Man at 123 and EC16_Bar at 129.
        ''' </summary>
        Public Property EC16_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_EccPregColumn), dt750_031.EC16_EccPregColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_EccPregColumn), Value, dt750_031.EC16_EccPregColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_EccPregColumn), dt750_031.EC16_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC16_Dec, ordinal 84. row.EC16_Dec(True) evaluates GetFieldlong(cell at ordinal 84,
        ''' "EC16_Dec", True).
        ''' </summary>
        Public Property EC16_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_DecColumn), dt750_031.EC16_DecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_DecColumn), Value, dt750_031.EC16_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_DecColumn), dt750_031.EC16_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC16_ValCiv addresses ordinal 85.
        ''' </summary>
        Public Property EC16_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_ValCivColumn), dt750_031.EC16_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_ValCivColumn), Value, dt750_031.EC16_ValCivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_ValCivColumn), dt750_031.EC16_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC16_ValFis addresses ordinal 86.
        ''' </summary>
        Public Property EC16_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_ValFisColumn), dt750_031.EC16_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_ValFisColumn), Value, dt750_031.EC16_ValFisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_ValFisColumn), dt750_031.EC16_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC16_EccResidua, ordinal 87, ends group EC16.
        ''' </summary>
        Public Property EC16_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_EccResiduaColumn), dt750_031.EC16_EccResiduaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC16_EccResiduaColumn), Value, dt750_031.EC16_EccResiduaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC16_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC16_EccResiduaColumn), dt750_031.EC16_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Group EC17 occupies ordinals 88 to 92, with EC17_Man at 124 and EC17_Bar at 130.
        ''' </summary>
        Public Property EC17_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_EccPregColumn), dt750_031.EC17_EccPregColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_EccPregColumn), Value, dt750_031.EC17_EccPregColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_EccPregColumn), dt750_031.EC17_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC17_Dec, ordinal 89. row.EC17_Dec = 9 becomes SetField(cell at ordinal 89, 9,
        ''' "EC17_Dec").
        ''' </summary>
        Public Property EC17_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_DecColumn), dt750_031.EC17_DecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_DecColumn), Value, dt750_031.EC17_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_DecColumn), dt750_031.EC17_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC17_ValCiv addresses ordinal 90.
        ''' </summary>
        Public Property EC17_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_ValCivColumn), dt750_031.EC17_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_ValCivColumn), Value, dt750_031.EC17_ValCivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_ValCivColumn), dt750_031.EC17_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC17_ValFis addresses ordinal 91.
        ''' </summary>
        Public Property EC17_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_ValFisColumn), dt750_031.EC17_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_ValFisColumn), Value, dt750_031.EC17_ValFisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_ValFisColumn), dt750_031.EC17_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC17_EccResidua, ordinal 92, ends group EC17.
        ''' </summary>
        Public Property EC17_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_EccResiduaColumn), dt750_031.EC17_EccResiduaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC17_EccResiduaColumn), Value, dt750_031.EC17_EccResiduaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC17_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC17_EccResiduaColumn), dt750_031.EC17_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Group EC18 occupies ordinals 93 to 97. Its EC18_Man is at 125, and EC18_Bar at 131 has
        ''' its own string accessor in the next block.
        ''' </summary>
        Public Property EC18_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_EccPregColumn), dt750_031.EC18_EccPregColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_EccPregColumn), Value, dt750_031.EC18_EccPregColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_EccPregColumn), dt750_031.EC18_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC18_Dec addresses ordinal 94.
        ''' </summary>
        Public Property EC18_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_DecColumn), dt750_031.EC18_DecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_DecColumn), Value, dt750_031.EC18_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_DecColumn), dt750_031.EC18_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC18_ValCiv addresses ordinal 95.
        ''' </summary>
        Public Property EC18_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_ValCivColumn), dt750_031.EC18_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_ValCivColumn), Value, dt750_031.EC18_ValCivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_ValCivColumn), dt750_031.EC18_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC18_ValFis addresses ordinal 96.
        ''' </summary>
        Public Property EC18_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_ValFisColumn), dt750_031.EC18_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_ValFisColumn), Value, dt750_031.EC18_ValFisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_ValFisColumn), dt750_031.EC18_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC18_EccResidua, ordinal 97, ends group EC18.
        ''' </summary>
        Public Property EC18_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_EccResiduaColumn), dt750_031.EC18_EccResiduaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC18_EccResiduaColumn), Value, dt750_031.EC18_EccResiduaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC18_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC18_EccResiduaColumn), dt750_031.EC18_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Group EC19, the last, occupies ordinals 98 to 102 and has no Man or Bar column.
        ''' </summary>
        Public Property EC19_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_EccPregColumn), dt750_031.EC19_EccPregColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC19_EccPregColumn), Value, dt750_031.EC19_EccPregColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC19_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_EccPregColumn), dt750_031.EC19_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC19_Dec, ordinal 99. row.EC19_Dec(True) evaluates GetFieldlong(cell at ordinal 99,
        ''' "EC19_Dec", True).
        ''' </summary>
        Public Property EC19_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_DecColumn), dt750_031.EC19_DecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC19_DecColumn), Value, dt750_031.EC19_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC19_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_DecColumn), dt750_031.EC19_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC19_ValCiv addresses ordinal 100.
        ''' </summary>
        Public Property EC19_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_ValCivColumn), dt750_031.EC19_ValCivColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC19_ValCivColumn), Value, dt750_031.EC19_ValCivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EC19_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_ValCivColumn), dt750_031.EC19_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EC19_ValFis addresses ordinal 101.
        ''' </summary>
        Public Property EC19_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_ValFisColumn), dt750_031.EC19_ValFisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_031.EC19_ValFisColumn), Value, dt750_031.EC19_ValFisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flagged overload for ordinal 101 forwards the caller's bolNegative unchanged. Being
        ''' ByVal Boolean, it cannot alter the caller's variable.
        ''' </summary>
        Public ReadOnly Property EC19_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_031.EC19_ValFisColumn), dt750_031.EC19_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_031 : Inherits DataSetBase

  Partial Public Class _750_031Row : Inherits DataRowBase

    ''' <summary>
    ''' EC18_Bar addresses ordinal 131. GetFieldString takes no flag, so string accessors have no
    ''' overload. If SetField stores Value in the cell, a string longer than one character is
    ''' refused by the MaxLength set in InitClass.
    ''' </summary>
    Public Property EC18_Bar As String
      Get
        EC18_Bar = MyBase.GetFieldString(Me(dt750_031.EC18_BarColumn), dt750_031.EC18_BarColumn.ColumnName)
      End Get
      Set(Value As String)
        ' A setter parameter declared without ByVal is still passed ByVal in Visual Basic, so
        ' these setters receive Value just as the ByVal setters above do.
        MyBase.SetField(Me(dt750_031.EC18_BarColumn), Value, dt750_031.EC18_BarColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' ImpoBeniCedDiCui, ordinal 132, is the first Decimal accessor. GetFieldDec plays the role
    ''' that GetFieldLong plays for the group columns, with False fixed here and the caller's flag
    ''' in the overload below. This block mixes MyBase-qualified helpers with the unqualified
    ''' Me(...) indexer.
    ''' </summary>
    Public Property ImpoBeniCedDiCui As Decimal
      Get
        ImpoBeniCedDiCui = MyBase.GetFieldDec(Me(dt750_031.ImpoBeniCedDiCuiColumn), dt750_031.ImpoBeniCedDiCuiColumn.ColumnName, False)
      End Get
      Set(Value As Decimal)
        MyBase.SetField(Me(dt750_031.ImpoBeniCedDiCuiColumn), Value, dt750_031.ImpoBeniCedDiCuiColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' row.ImpoBeniCedDiCui(True) evaluates GetFieldDec(cell at ordinal 132, "ImpoBeniCedDiCui",
    ''' True).
    ''' </summary>
    Public ReadOnly Property ImpoBeniCedDiCui(bolNegative As Boolean) As Decimal
      Get
        ImpoBeniCedDiCui = MyBase.GetFieldDec(Me(dt750_031.ImpoBeniCedDiCuiColumn), dt750_031.ImpoBeniCedDiCuiColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' ImpSostCorr, ordinal 133. As a Decimal property, it can carry a value such as 1234.56
    ''' exactly, which none of the Long accessors above can hold.
    ''' </summary>
    Public Property ImpSostCorr As Decimal
      Get
        ImpSostCorr = MyBase.GetFieldDec(Me(dt750_031.ImpSostCorrColumn), dt750_031.ImpSostCorrColumn.ColumnName, False)
      End Get
      Set(Value As Decimal)
        MyBase.SetField(Me(dt750_031.ImpSostCorrColumn), Value, dt750_031.ImpSostCorrColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property ImpSostCorr(bolNegative As Boolean) As Decimal
      Get
        ImpSostCorr = MyBase.GetFieldDec(Me(dt750_031.ImpSostCorrColumn), dt750_031.ImpSostCorrColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' ImpSostIres addresses ordinal 134. Assigning Nothing gives Value the Decimal default 0,
    ''' never DBNull.
    ''' </summary>
    Public Property ImpSostIres As Decimal
      Get
        ImpSostIres = MyBase.GetFieldDec(Me(dt750_031.ImpSostIresColumn), dt750_031.ImpSostIresColumn.ColumnName, False)
      End Get
      Set(Value As Decimal)
        MyBase.SetField(Me(dt750_031.ImpSostIresColumn), Value, dt750_031.ImpSostIresColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property ImpSostIres(bolNegative As Boolean) As Decimal
      Get
        ImpSostIres = MyBase.GetFieldDec(Me(dt750_031.ImpSostIresColumn), dt750_031.ImpSostIresColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' DiCuiRidRate, ordinal 135, is the last Decimal column. Its overload below forwards the flag
    ''' like the others.
    ''' </summary>
    Public Property DiCuiRidRate As Decimal
      Get
        DiCuiRidRate = MyBase.GetFieldDec(Me(dt750_031.DiCuiRidRateColumn), dt750_031.DiCuiRidRateColumn.ColumnName, False)
      End Get
      Set(Value As Decimal)
        MyBase.SetField(Me(dt750_031.DiCuiRidRateColumn), Value, dt750_031.DiCuiRidRateColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property DiCuiRidRate(bolNegative As Boolean) As Decimal
      Get
        DiCuiRidRate = MyBase.GetFieldDec(Me(dt750_031.DiCuiRidRateColumn), dt750_031.DiCuiRidRateColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' ForzaQuadro, ordinal 136, is read through GetFieldString, and its column takes one character
    ''' at most.
    ''' </summary>
    Public Property ForzaQuadro As String
      Get
        ForzaQuadro = MyBase.GetFieldString(Me(dt750_031.ForzaQuadroColumn), dt750_031.ForzaQuadroColumn.ColumnName)
      End Get
      Set(Value As String)
        MyBase.SetField(Me(dt750_031.ForzaQuadroColumn), Value, dt750_031.ForzaQuadroColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Sys_NumArc, ordinal 137, is part of the primary key. When the row is already in the table
    ''' and constraints are enforced, a new value that repeats another row's ChiavePadre,
    ''' ChiaveCustom and Sys_NumArc triple is rejected with ConstraintException, and the column does
    ''' not accept DBNull.
    ''' </summary>
    Public Property Sys_NumArc As String
      Get
        Sys_NumArc = MyBase.GetFieldString(Me(dt750_031.Sys_NumArcColumn), dt750_031.Sys_NumArcColumn.ColumnName)
      End Get
      Set(Value As String)
        MyBase.SetField(Me(dt750_031.Sys_NumArcColumn), Value, dt750_031.Sys_NumArcColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Sys_Identity, ordinal 138, pairs an Integer property with the Int32 column and is read
    ''' through GetFieldInt. The column is not ReadOnly, so nothing in the schema stops this setter
    ''' from replacing the number AutoIncrement assigned.
    ''' </summary>
    Public Property Sys_Identity As Integer
      Get
        Sys_Identity = MyBase.GetFieldInt(Me(dt750_031.Sys_IdentityColumn), dt750_031.Sys_IdentityColumn.ColumnName)
      End Get
      Set(Value As Integer)
        MyBase.SetField(Me(dt750_031.Sys_IdentityColumn), Value, dt750_031.Sys_IdentityColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Sys_NumDic, ordinal 139, needs a value before the row is added, since its column rejects
    ''' DBNull and has no default. This setter is one way to supply it.
    ''' </summary>
    Public Property Sys_NumDic As Integer
      Get
        Sys_NumDic = MyBase.GetFieldInt(Me(dt750_031.Sys_NumDicColumn), dt750_031.Sys_NumDicColumn.ColumnName)
      End Get
      Set(Value As Integer)
        MyBase.SetField(Me(dt750_031.Sys_NumDicColumn), Value, dt750_031.Sys_NumDicColumn.ColumnName)
      End Set
    End Property
  End Class
End Class
