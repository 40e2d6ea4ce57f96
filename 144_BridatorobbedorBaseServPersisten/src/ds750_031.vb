Option Strict Off
Option Explicit On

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
			' Columns get their ordinals in the order they are added here, with FLAG at 0. Any
			' code that reads by index or depends on column order relies on this sequence, so add
			' new columns at the end. On a string column, MaxLength makes ADO.NET reject a longer
			' value with an ArgumentException on assignment. FLAG therefore holds at most one
			' character.
			Me.dcFLAG.MaxLength = 1
			' Column names must be unique within the table, compared without regard to case.
			' Adding a second column with the same name throws a DuplicateNameException.
			Me.Columns.Add(Me.dcFLAG)
			Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
			' DatVar takes at most six characters and OraVar at most four. Whatever format is
			' written into them must fit, or the assignment fails.
			Me.dcDatVar.MaxLength = 6
			Me.Columns.Add(Me.dcDatVar)
			Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcOraVar.MaxLength = 4
			Me.Columns.Add(Me.dcOraVar)
			Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcFlagEdit.MaxLength = 1
			Me.Columns.Add(Me.dcFlagEdit)
			Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcChiavePadre.MaxLength = 4
			' The "PK" entry is only metadata for code that reads ExtendedProperties; ADO.NET
			' itself does not act on it. The key is enforced by the unique constraint at the end
			' of this method, and that constraint also covers Sys_NumArc, which carries no "PK"
			' entry.
			Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
			Me.Columns.Add(Me.dcChiavePadre)
			Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcChiaveCustom.MaxLength = 3
			' The custom key is the second column of the primary key, so Rows.Find expects bridator
			' value second, after ChiavePadre.
			Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
			Me.Columns.Add(Me.dcChiaveCustom)
			' Short maps to Int16, so Calc_EC can only hold values from -32768 to 32767. The same
			' range applies to TipoInsSezI.
			Me.dcCalc_EC = New DataColumn("Calc_EC", GetType(Short), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcCalc_EC)
			Me.dcAffranca = New DataColumn("Affranca", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcAffranca.MaxLength = 1
			Me.Columns.Add(Me.dcAffranca)
			' From here, each EC group from 1 to 19 has the same five Int64 columns in the same
			' order: EccPreg, Dec, ValCiv, ValFis, EccResidua. That gives 19 × 5 = 95 columns, at
			' ordinals 8 to 102.
			Me.dcEC1_EccPreg = New DataColumn("EC1_EccPreg", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC1_EccPreg)
			Me.dcEC1_Dec = New DataColumn("EC1_Dec", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC1_Dec)
			Me.dcEC1_ValCiv = New DataColumn("EC1_ValCiv", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC1_ValCiv)
			Me.dcEC1_ValFis = New DataColumn("EC1_ValFis", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC1_ValFis)
			Me.dcEC1_EccResidua = New DataColumn("EC1_EccResidua", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC1_EccResidua)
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
			' TipoInsSezI follows the 19 five-column groups at ordinal 103. The per-group extras
			' below are added after it, not next to their group.
			Me.dcTipoInsSezI = New DataColumn("TipoInsSezI", GetType(Short), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcTipoInsSezI)
			' Only groups 1 to 6, 8 to 11 and 13 to 18 have a Bar column, each limited to one
			' character. Groups 7, 12 and 19 have none, so code that loops over all groups must
			' not assume every group has one.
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
			' Only groups 4 and 6 have an EccResMarchi column. Both are Int64, like the other
			' per-group amounts.
			Me.dcEC4_EccResMarchi = New DataColumn("EC4_EccResMarchi", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC4_EccResMarchi)
			Me.dcEC6_EccResMarchi = New DataColumn("EC6_EccResMarchi", GetType(Long), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcEC6_EccResMarchi)
			' Man columns exist only for groups 8 to 11 and 13 to 18. Their Bar columns follow the
			' Man block of the same range.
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
			' These four amounts are Decimal, unlike the Int64 EC amounts, so they can hold
			' fractional values.
			Me.dcImpoBeniCedDiCui = New DataColumn("ImpoBeniCedDiCui", GetType(Decimal), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcImpoBeniCedDiCui)
			Me.dcImpSostCorr = New DataColumn("ImpSostCorr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcImpSostCorr)
			Me.dcImpSostIres = New DataColumn("ImpSostIres", GetType(Decimal), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcImpSostIres)
			Me.dcDiCuiRidRate = New DataColumn("DiCuiRidRate", GetType(Decimal), Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(Me.dcDiCuiRidRate)
			Me.dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcForzaQuadro.MaxLength = 1
			Me.Columns.Add(Me.dcForzaQuadro)
			' Sys_NumArc is the third column of the unique key and holds at most three characters.
			' Rows with the same ChiavePadre and ChiaveCustom are allowed only when their
			' Sys_NumArc values differ.
			Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcSys_NumArc.MaxLength = 3
			Me.Columns.Add(Me.dcSys_NumArc)
			Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
			' Sys_Identity is non-nullable and auto-incremented, so NewRow fills it and callers
			' need not set it. The counter starts at 1 and rises by 1: three new rows get 1, 2 and
			' 3. The column is not part of the unique constraint, so nothing here rejects two rows
			' that share a value.
			Me.dcSys_Identity.AllowDBNull = False
			Me.dcSys_Identity.AutoIncrement = True
			Me.dcSys_Identity.AutoIncrementSeed = 1
			Me.dcSys_Identity.AutoIncrementStep = 1
			Me.Columns.Add(Me.dcSys_Identity)
			Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
			' Sys_NumDic is non-nullable and has no default, so it must be set before Rows.Add.
			' Otherwise ADO.NET throws a NoNullAllowedException.
			Me.dcSys_NumDic.AllowDBNull = False
			Me.Columns.Add(Me.dcSys_NumDic)

			' Passing True makes this constraint the table's primary key when it is added.
			' ChiavePadre, ChiaveCustom and Sys_NumArc then reject nulls, so a new row must set
			' all three before Rows.Add. Rows.Find takes the key values in this same order. A
			' second row with the same three values raises a ConstraintException while constraints
			' are enforced. This line must stay after the Columns.Add calls, because the
			' constraint can only be added for columns that already belong to this table.
			Me.Constraints.Add(New UniqueConstraint("Uqc750_031", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))

		End Sub 'InitClass


		''' <summary>
		''' Each accessor returns the DataColumn field set in InitClass. It is therefore Nothing
		''' until InitClass has run, and after that every call returns the same instance that the
		''' table holds in Columns.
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

		Public ReadOnly Property EC2_EccResiduaColumn() As DataColumn
			Get
				Return Me.dcEC2_EccResidua
			End Get
		End Property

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

		Public ReadOnly Property EC3_EccResiduaColumn() As DataColumn
			Get
				Return Me.dcEC3_EccResidua
			End Get
		End Property
	End Class

End Class
