' Defines a typed ADO.NET table and row for one record layout of flags, keys, whole-number
' amounts, and Decimal instalments and rates, spread over several Partial declarations of
' ds750_023 in this file. _750_023DataTable builds its schema in InitClass and keeps each
' DataColumn in a dc field, which the matching ...Column property returns; the schema ends with a
' three-column primary key that FindByKey uses. NewRowFromBuilder makes every row a _750_023Row,
' and its constructor caches the owning table in dt750_023. Each row property then reads or writes
' one cell by passing that column's cell and name to the inherited GetFieldString, GetFieldShort,
' GetFieldlong, GetFieldDec or SetField helpers. The Long and Decimal properties also have a
' read-only overload that forwards a caller-chosen bolNegative flag.
Option Explicit On
Option Strict Off
Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Runtime.CompilerServices
Imports System.Xml.Serialization
Imports System.Data.SqlClient

Partial Public Class ds750_023
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_023DataTable
    Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
    Implements System.Collections.IEnumerable

    ''' <summary>
    ''' Creates every column and adds them in a fixed sequence, so ordinal positions and ItemArray
    ''' order follow the order of these statements; inserting a column in the middle shifts the
    ''' index of every column after it. Each DataColumn is also kept in its dc field. The ...Column
    ''' properties only return those fields, so until this routine has run on an instance they
    ''' return Nothing, and every row accessor that reads ColumnName on them fails with a
    ''' NullReferenceException.
    ''' </summary>
    Private Sub InitClass()
      ' String columns get a MaxLength, and once the column is in the table, assigning a longer
      ' string to a cell raises an ArgumentException. FLAG therefore holds at most one character:
      ' a two-letter value such as AB is refused at the moment it is written into the row.
      Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcFLAG.MaxLength = 1
      MyBase.Columns.Add(Me.dcFLAG)

      ' DatVar allows six characters and OraVar four. Both are plain String columns, so the table
      ' checks only how many characters they hold, not what the characters are.
      Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcDatVar.MaxLength = 6
      MyBase.Columns.Add(Me.dcDatVar)

      Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcOraVar.MaxLength = 4
      MyBase.Columns.Add(Me.dcOraVar)

      ' FlagEdit and ForzaQuadro share FLAG's one-character limit. Calc_Q also takes only two
      ' values, but it is a Short column, so its limit comes from the row setter rather than from
      ' MaxLength.
      Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcFlagEdit.MaxLength = 1
      MyBase.Columns.Add(Me.dcFlagEdit)

      ' ChiavePadre is the first key column. Its ExtendedProperties entry PK is only a named value
      ' stored on the column for code that reads it. The DataTable itself does not act on extended
      ' properties; the key that Find and the uniqueness checks use comes from the constraint at
      ' the end of this routine.
      Me.dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcChiavePadre.MaxLength = 4
      Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(Me.dcChiavePadre)

      ' ChiaveCustom is the second key column. It is limited to three characters and carries the
      ' same PK extended property as ChiavePadre.
      Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcChiaveCustom.MaxLength = 3
      Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(Me.dcChiaveCustom)

      Me.dcForzaQuadro = New System.Data.DataColumn("ForzaQuadro", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcForzaQuadro.MaxLength = 1
      MyBase.Columns.Add(Me.dcForzaQuadro)

      ' Calc_Q is stored as a Short. The column accepts any Short, while the row's Calc_Q setter
      ' narrows writes made through that property to 0 or 1.
      Me.dcCalc_Q = New System.Data.DataColumn("Calc_Q", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcCalc_Q)

      ' Numeric columns have no MaxLength and keep the default AllowDBNull of True, so a new row
      ' holds DBNull in each of them until a value is written. What the Long getters return for
      ' such a cell is decided by GetFieldlong.
      Me.dcQ1 = New System.Data.DataColumn("Q1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ1)

      Me.dcPlusvCaf = New System.Data.DataColumn("PlusvCaf", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcPlusvCaf)

      Me.dcTotPlusv = New System.Data.DataColumn("TotPlusv", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcTotPlusv)

      Me.dcImpSosDov = New System.Data.DataColumn("ImpSosDov", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcImpSosDov)

      Me.dcCredImpr = New System.Data.DataColumn("CredImpr", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcCredImpr)

      Me.dcImpSosVers = New System.Data.DataColumn("ImpSosVers", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcImpSosVers)

      ' NumMod_III is one of the Short counters in this schema, alongside NumMod_VIB and
      ' NumMod_XIX. Like Calc_Q and Q14NumRate, they are read with GetFieldShort in the row class
      ' and have no bolNegative overload.
      Me.dcNumMod_III = New System.Data.DataColumn("NumMod_III", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcNumMod_III)

      ' Q13c1 and Q13c2 hold whole amounts in Long columns. A value written into these cells must
      ' be convertible to Int64, or the DataColumn refuses it with an exception.
      Me.dcQ13c1 = New System.Data.DataColumn("Q13c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ13c1)

      Me.dcQ13c2 = New System.Data.DataColumn("Q13c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ13c2)

      ' Q14NumRate is a Short count stored next to the Q14 instalment columns. It is an
      ' independent value: nothing in the schema ties it to how many of the instalment groups
      ' below hold amounts.
      Me.dcQ14NumRate = New System.Data.DataColumn("Q14NumRate", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14NumRate)

      Me.dcQ14 = New System.Data.DataColumn("Q14", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14)

      ' Instalment columns use Decimal so amounts with cents survive unchanged (1234.56 stays
      ' 1234.56), while the Long columns beside them hold whole numbers only. Nothing is passed as
      ' the expression of any column here, so no cell is computed by the table, and Rata, RataInt
      ' and RataTot are three independent stored values.
      Me.dcQ14IIRata = New System.Data.DataColumn("Q14IIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIRata)

      Me.dcQ14IIRataInt = New System.Data.DataColumn("Q14IIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIRataInt)

      Me.dcQ14IIRataTot = New System.Data.DataColumn("Q14IIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIRataTot)

      Me.dcQ14IIIRata = New System.Data.DataColumn("Q14IIIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIIRata)

      Me.dcQ14IIIRataInt = New System.Data.DataColumn("Q14IIIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIIRataInt)

      Me.dcQ14IIIRataTot = New System.Data.DataColumn("Q14IIIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIIRataTot)

      Me.dcQ14IVRata = New System.Data.DataColumn("Q14IVRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IVRata)

      Me.dcQ14IVRataInt = New System.Data.DataColumn("Q14IVRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IVRataInt)

      Me.dcQ14IVRataTot = New System.Data.DataColumn("Q14IVRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IVRataTot)

      ' Q14 has four instalment groups, II, III, IV and V, each with Rata, RataInt and RataTot.
      ' Q19 and Q24 further down have only groups II and III, so code that walks instalments
      ' cannot assume the same number of groups for all three blocks.
      Me.dcQ14VRata = New System.Data.DataColumn("Q14VRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14VRata)

      Me.dcQ14VRataInt = New System.Data.DataColumn("Q14VRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14VRataInt)

      Me.dcQ14VRataTot = New System.Data.DataColumn("Q14VRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14VRataTot)

      ' Q15c1 to Q15c7 are seven consecutive Long columns. The Q16 group that follows starts at c3
      ' and runs to c7.
      Me.dcQ15c1 = New System.Data.DataColumn("Q15c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c1)

      Me.dcQ15c2 = New System.Data.DataColumn("Q15c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c2)

      Me.dcQ15c3 = New System.Data.DataColumn("Q15c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c3)

      Me.dcQ15c4 = New System.Data.DataColumn("Q15c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c4)

      Me.dcQ15c5 = New System.Data.DataColumn("Q15c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c5)

      Me.dcQ15c6 = New System.Data.DataColumn("Q15c6", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c6)

      Me.dcQ15c7 = New System.Data.DataColumn("Q15c7", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c7)

      Me.dcQ16c3 = New System.Data.DataColumn("Q16c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c3)

      Me.dcQ16c4 = New System.Data.DataColumn("Q16c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c4)

      Me.dcQ16c5 = New System.Data.DataColumn("Q16c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c5)

      Me.dcQ16c6 = New System.Data.DataColumn("Q16c6", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c6)

      Me.dcQ16c7 = New System.Data.DataColumn("Q16c7", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c7)

      Me.dcQ17c1 = New System.Data.DataColumn("Q17c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c1)

      Me.dcQ17c2 = New System.Data.DataColumn("Q17c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c2)

      Me.dcQ17c3 = New System.Data.DataColumn("Q17c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c3)

      Me.dcQ17c4 = New System.Data.DataColumn("Q17c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c4)

      Me.dcQ17c5 = New System.Data.DataColumn("Q17c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c5)

      Me.dcQ17c6 = New System.Data.DataColumn("Q17c6", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c6)

      Me.dcQ17c7 = New System.Data.DataColumn("Q17c7", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c7)

      Me.dcQ18c1 = New System.Data.DataColumn("Q18c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18c1)

      Me.dcQ18c2 = New System.Data.DataColumn("Q18c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18c2)

      Me.dcQ18c3 = New System.Data.DataColumn("Q18c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18c3)

      ' Q18ImpSost and Q18ImpSostPrec are separate Long cells, and nothing in the table copies one
      ' into the other.
      Me.dcQ18ImpSost = New System.Data.DataColumn("Q18ImpSost", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18ImpSost)

      Me.dcQ18ImpSostPrec = New System.Data.DataColumn("Q18ImpSostPrec", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18ImpSostPrec)

      Me.dcQ19 = New System.Data.DataColumn("Q19", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19)

      Me.dcQ19IIRata = New System.Data.DataColumn("Q19IIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIRata)

      Me.dcQ19IIRataInt = New System.Data.DataColumn("Q19IIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIRataInt)

      Me.dcQ19IIRataTot = New System.Data.DataColumn("Q19IIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIRataTot)

      Me.dcQ19IIIRata = New System.Data.DataColumn("Q19IIIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIIRata)

      Me.dcQ19IIIRataInt = New System.Data.DataColumn("Q19IIIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIIRataInt)

      Me.dcQ19IIIRataTot = New System.Data.DataColumn("Q19IIIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIIRataTot)

      ' Q21c1 to Q21c5 and the Q22 columns after them are plain Long amounts. The Q22 group has
      ' c1, c2, c3 and c5.
      Me.dcQ21c1 = New System.Data.DataColumn("Q21c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c1)

      Me.dcQ21c2 = New System.Data.DataColumn("Q21c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c2)

      Me.dcQ21c3 = New System.Data.DataColumn("Q21c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c3)

      Me.dcQ21c4 = New System.Data.DataColumn("Q21c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c4)

      Me.dcQ21c5 = New System.Data.DataColumn("Q21c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c5)

      Me.dcQ22c1 = New System.Data.DataColumn("Q22c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ22c1)

      Me.dcQ22c2 = New System.Data.DataColumn("Q22c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ22c2)

      Me.dcQ22c3 = New System.Data.DataColumn("Q22c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ22c3)

      Me.dcQ22c5 = New System.Data.DataColumn("Q22c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ22c5)

      Me.dcQ23 = New System.Data.DataColumn("Q23", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ23)

      Me.dcQ24 = New System.Data.DataColumn("Q24", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24)

      Me.dcQ24IIRata = New System.Data.DataColumn("Q24IIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIRata)

      Me.dcQ24IIRataInt = New System.Data.DataColumn("Q24IIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIRataInt)

      Me.dcQ24IIRataTot = New System.Data.DataColumn("Q24IIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIRataTot)

      Me.dcQ24IIIRata = New System.Data.DataColumn("Q24IIIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIIRata)

      Me.dcQ24IIIRataInt = New System.Data.DataColumn("Q24IIIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIIRataInt)

      Me.dcQ24IIIRataTot = New System.Data.DataColumn("Q24IIIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIIRataTot)

      Me.dcQ25c1 = New System.Data.DataColumn("Q25c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c1)

      Me.dcQ25c2 = New System.Data.DataColumn("Q25c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c2)

      Me.dcQ25c3 = New System.Data.DataColumn("Q25c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c3)

      Me.dcQ25c4 = New System.Data.DataColumn("Q25c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c4)

      Me.dcQ25c5 = New System.Data.DataColumn("Q25c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c5)

      Me.dcQ25c6 = New System.Data.DataColumn("Q25c6", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c6)

      ' NumMod_VIB is a Short counter. The two TotImpVI columns after it hold Long totals that are
      ' stored cells, not expressions, so they change only when written.
      Me.dcNumMod_VIB = New System.Data.DataColumn("NumMod_VIB", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcNumMod_VIB)

      Me.dcTotImpVI_Ires = New System.Data.DataColumn("TotImpVI_Ires", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcTotImpVI_Ires)

      Me.dcTotImpVI_Irap = New System.Data.DataColumn("TotImpVI_Irap", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcTotImpVI_Irap)

      Me.dcQ28MaggValRed = New System.Data.DataColumn("Q28MaggValRed", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28MaggValRed)

      Me.dcQ28MaggValIrap = New System.Data.DataColumn("Q28MaggValIrap", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28MaggValIrap)

      ' Rate columns such as Q28AliqIrap and Q28AliqMaggIrap are Decimal so a rate with a fraction
      ' keeps it, while Q28ImpIrap and Q28ImpMaggIrap beside them are whole-number Long columns.
      Me.dcQ28AliqIrap = New System.Data.DataColumn("Q28AliqIrap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28AliqIrap)

      Me.dcQ28ImpIrap = New System.Data.DataColumn("Q28ImpIrap", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28ImpIrap)

      Me.dcQ28AliqMaggIrap = New System.Data.DataColumn("Q28AliqMaggIrap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28AliqMaggIrap)

      Me.dcQ28ImpMaggIrap = New System.Data.DataColumn("Q28ImpMaggIrap", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28ImpMaggIrap)

      Me.dcQ28Tot = New System.Data.DataColumn("Q28Tot", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28Tot)

      Me.dcQ49Redd = New System.Data.DataColumn("Q49Redd", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49Redd)

      Me.dcQ49Imposta = New System.Data.DataColumn("Q49Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49Imposta)

      Me.dcQ49EccPrec = New System.Data.DataColumn("Q49EccPrec", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49EccPrec)

      Me.dcQ49EccF24 = New System.Data.DataColumn("Q49EccF24", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49EccF24)

      Me.dcQ49IAccdovuto = New System.Data.DataColumn("Q49IAccdovuto", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49IAccdovuto)

      Me.dcQ49IAccver = New System.Data.DataColumn("Q49IAccver", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49IAccver)

      Me.dcQ49IIAccdovuto = New System.Data.DataColumn("Q49IIAccdovuto", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49IIAccdovuto)

      Me.dcQ49IIAccver = New System.Data.DataColumn("Q49IIAccver", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49IIAccver)

      Me.dcQ49Acconto = New System.Data.DataColumn("Q49Acconto", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49Acconto)

      Me.dcQ49ImpDeb = New System.Data.DataColumn("Q49ImpDeb", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49ImpDeb)

      Me.dcQ49ImpCre = New System.Data.DataColumn("Q49ImpCre", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49ImpCre)

      ' NumMod_XIX and the columns after it are part of the schema like every other column, so
      ' they are held, constrained and copied by Clone in the same way. Any of them can be read
      ' through the row indexer together with its ...Column property.
      Me.dcNumMod_XIX = New System.Data.DataColumn("NumMod_XIX", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcNumMod_XIX)

      Me.dcQ69ImpCod1 = New System.Data.DataColumn("Q69ImpCod1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ69ImpCod1)

      Me.dcProventiNoleggio = New System.Data.DataColumn("ProventiNoleggio", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcProventiNoleggio)

      Me.dcImpostaNoleggio = New System.Data.DataColumn("ImpostaNoleggio", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcImpostaNoleggio)

      ' Q94 and Q95 each store ValNor, CosFis and Differ as three independent Long cells. Differ
      ' is not an expression column, so it keeps whatever was last written even if the other two
      ' change.
      Me.dcQ94ValNor = New System.Data.DataColumn("Q94ValNor", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ94ValNor)

      Me.dcQ94CosFis = New System.Data.DataColumn("Q94CosFis", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ94CosFis)

      Me.dcQ94Differ = New System.Data.DataColumn("Q94Differ", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ94Differ)

      Me.dcQ95ValNor = New System.Data.DataColumn("Q95ValNor", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ95ValNor)

      Me.dcQ95CosFis = New System.Data.DataColumn("Q95CosFis", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ95CosFis)

      Me.dcQ95Differ = New System.Data.DataColumn("Q95Differ", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ95Differ)

      Me.dcQ96Impon = New System.Data.DataColumn("Q96Impon", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ96Impon)

      ' Q96SocNoOp is a one-character String column placed among Long amounts, so it follows the
      ' MaxLength rule of FLAG rather than numeric conversion.
      Me.dcQ96SocNoOp = New System.Data.DataColumn("Q96SocNoOp", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcQ96SocNoOp.MaxLength = 1
      MyBase.Columns.Add(Me.dcQ96SocNoOp)

      Me.dcQ96ImpSos = New System.Data.DataColumn("Q96ImpSos", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ96ImpSos)

      Me.dcQ97Impon = New System.Data.DataColumn("Q97Impon", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ97Impon)

      Me.dcQ97ImpSos = New System.Data.DataColumn("Q97ImpSos", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ97ImpSos)

      ' DataScad is stored as text of at most eight characters, not as a DateTime column, so the
      ' table does no date parsing or range checking on it.
      Me.dcDataScad = New System.Data.DataColumn("DataScad", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcDataScad.MaxLength = 8
      MyBase.Columns.Add(Me.dcDataScad)

      Me.dcQ98UtilieRis = New System.Data.DataColumn("Q98UtilieRis", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ98UtilieRis)

      Me.dcQ98ImpSost = New System.Data.DataColumn("Q98ImpSost", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ98ImpSost)

      ' Q110Aliq is Decimal like the other rate columns, while Q110ValMagg and Q110Imp are Long.
      Me.dcQ110ValMagg = New System.Data.DataColumn("Q110ValMagg", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ110ValMagg)

      Me.dcQ110Imp = New System.Data.DataColumn("Q110Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ110Imp)

      Me.dcQ110Aliq = New System.Data.DataColumn("Q110Aliq", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ110Aliq)

      Me.dcQ111ValMagg = New System.Data.DataColumn("Q111ValMagg", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ111ValMagg)

      ' Q111Diff is stored like Q94Differ: a plain Long cell with no expression linking it to
      ' Q111ValMagg and Q111ValElim.
      Me.dcQ111ValElim = New System.Data.DataColumn("Q111ValElim", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ111ValElim)

      Me.dcQ111Diff = New System.Data.DataColumn("Q111Diff", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ111Diff)

      Me.dcQ111Imp = New System.Data.DataColumn("Q111Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ111Imp)

      Me.dcQ112ValIscr = New System.Data.DataColumn("Q112ValIscr", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112ValIscr)

      Me.dcQ112Imp = New System.Data.DataColumn("Q112Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112Imp)

      Me.dcQ112ImpDaVers = New System.Data.DataColumn("Q112ImpDaVers", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112ImpDaVers)

      ' The two Q112 instalment amounts are Decimal, while Q112ImpDaVers is Long. Under this
      ' file's Option Strict Off, assigning a Decimal to a Long compiles silently and rounds to
      ' the nearest whole number, with halves going to the even neighbour: 1250.5 becomes 1250 and
      ' 1251.5 becomes 1252.
      Me.dcQ112IRataDaVers = New System.Data.DataColumn("Q112IRataDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112IRataDaVers)

      Me.dcQ112IIRataDaVers = New System.Data.DataColumn("Q112IIRataDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112IIRataDaVers)

      ' Sys_NumArc is the third key column. It carries no PK extended property, but it is part of
      ' the primary key built below, so two rows may share ChiavePadre and ChiaveCustom as long as
      ' their Sys_NumArc differs.
      Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcSys_NumArc.MaxLength = 3
      MyBase.Columns.Add(Me.dcSys_NumArc)

      ' Sys_Identity is numbered by the DataTable itself. With seed 1 and step 1, rows created in
      ' a fresh instance of this table get 1, 2, 3 and so on, counted per table instance.
      Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
      Me.dcSys_Identity.AllowDBNull = False
      Me.dcSys_Identity.AutoIncrement = True
      Me.dcSys_Identity.AutoIncrementSeed = 1
      Me.dcSys_Identity.AutoIncrementStep = 1
      MyBase.Columns.Add(Me.dcSys_Identity)

      ' Sys_NumDic has no default value and no AutoIncrement, and it does not allow DBNull. A row
      ' must therefore get a value here before Add_750_023Row, or Rows.Add raises a
      ' NoNullAllowedException.
      Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
      Me.dcSys_NumDic.AllowDBNull = False
      MyBase.Columns.Add(Me.dcSys_NumDic)

      ' The last argument, True, makes this unique constraint the table's primary key on
      ' ChiavePadre, ChiaveCustom and Sys_NumArc, in that order. Rows.Find in FindByKey depends on
      ' it. Adding or editing a row into a duplicate key raises a ConstraintException, and the key
      ' columns stop accepting DBNull. With the DataTable's default CaseSensitive of False, ab and
      ' AB count as the same key text.
      Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_023", New System.Data.DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))
    End Sub

    ''' <summary>
    ''' Each ...Column property returns the DataColumn created in InitClass. The row class uses it
    ''' twice per access, once to index the cell and once for ColumnName, so renaming a column in
    ''' InitClass also changes the name passed to the field helpers.
    ''' </summary>
    Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
      Get
        Return Me.dcFLAG
      End Get
    End Property

    ''' <summary>
    ''' These accessors can also be used with the row indexer directly, for example
    ''' row(table.DatVarColumn). That read bypasses the typed properties and the helpers they call,
    ''' and returns the raw cell, DBNull included.
    ''' </summary>
    Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
      Get
        Return Me.dcDatVar
      End Get
    End Property

    Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
      Get
        Return Me.dcOraVar
      End Get
    End Property

    Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
      Get
        Return Me.dcFlagEdit
      End Get
    End Property

    ''' <summary>
    ''' ChiavePadreColumn, ChiaveCustomColumn and Sys_NumArcColumn give the key columns in
    ''' primary-key order, which is also the order FindByKey expects its arguments in.
    ''' </summary>
    Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
      Get
        Return Me.dcChiavePadre
      End Get
    End Property

    Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
      Get
        Return Me.dcChiaveCustom
      End Get
    End Property

    Public ReadOnly Property ForzaQuadroColumn() As System.Data.DataColumn
      Get
        Return Me.dcForzaQuadro
      End Get
    End Property

    Public ReadOnly Property Calc_QColumn() As System.Data.DataColumn
      Get
        Return Me.dcCalc_Q
      End Get
    End Property

    Public ReadOnly Property Q1Column() As System.Data.DataColumn
      Get
        Return Me.dcQ1
      End Get
    End Property

    Public ReadOnly Property PlusvCafColumn() As System.Data.DataColumn
      Get
        Return Me.dcPlusvCaf
      End Get
    End Property

    Public ReadOnly Property TotPlusvColumn() As System.Data.DataColumn
      Get
        Return Me.dcTotPlusv
      End Get
    End Property

    Public ReadOnly Property ImpSosDovColumn() As System.Data.DataColumn
      Get
        Return Me.dcImpSosDov
      End Get
    End Property

    Public ReadOnly Property CredImprColumn() As System.Data.DataColumn
      Get
        Return Me.dcCredImpr
      End Get
    End Property

    Public ReadOnly Property ImpSosVersColumn() As System.Data.DataColumn
      Get
        Return Me.dcImpSosVers
      End Get
    End Property

    Public ReadOnly Property NumMod_IIIColumn() As System.Data.DataColumn
      Get
        Return Me.dcNumMod_III
      End Get
    End Property

    Public ReadOnly Property Q13c1Column() As System.Data.DataColumn
      Get
        Return Me.dcQ13c1
      End Get
    End Property

    Public ReadOnly Property Q13c2Column() As System.Data.DataColumn
      Get
        Return Me.dcQ13c2
      End Get
    End Property

    Public ReadOnly Property Q14NumRateColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14NumRate
      End Get
    End Property

    Public ReadOnly Property Q14Column() As System.Data.DataColumn
      Get
        Return Me.dcQ14
      End Get
    End Property

    Public ReadOnly Property Q14IIRataColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIRata
      End Get
    End Property

    Public ReadOnly Property Q14IIRataIntColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIRataInt
      End Get
    End Property

    Public ReadOnly Property Q14IIRataTotColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIRataTot
      End Get
    End Property

    Public ReadOnly Property Q14IIIRataColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIIRata
      End Get
    End Property

    Public ReadOnly Property Q14IIIRataIntColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIIRataInt
      End Get
    End Property

    Public ReadOnly Property Q14IIIRataTotColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIIRataTot
      End Get
    End Property

    Public ReadOnly Property Q14IVRataColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IVRata
      End Get
    End Property

    Public ReadOnly Property Q14IVRataIntColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IVRataInt
      End Get
    End Property

    Public ReadOnly Property Q14IVRataTotColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IVRataTot
      End Get
    End Property

    Public ReadOnly Property Q14VRataColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14VRata
      End Get
    End Property

    Public ReadOnly Property Q14VRataIntColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14VRataInt
      End Get
    End Property

    Public ReadOnly Property Q14VRataTotColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14VRataTot
      End Get
    End Property

    Public ReadOnly Property Q15c1Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c1
      End Get
    End Property

    Public ReadOnly Property Q15c2Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c2
      End Get
    End Property

    Public ReadOnly Property Q15c3Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c3
      End Get
    End Property

    Public ReadOnly Property Q15c4Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c4
      End Get
    End Property

    Public ReadOnly Property Q15c5Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c5
      End Get
    End Property

    Public ReadOnly Property Q15c6Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c6
      End Get
    End Property

    Public ReadOnly Property Q15c7Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c7
      End Get
    End Property

    Public ReadOnly Property Q16c3Column() As System.Data.DataColumn
      Get
        Return Me.dcQ16c3
      End Get
    End Property

    Public ReadOnly Property Q16c4Column() As System.Data.DataColumn
      Get
        Return Me.dcQ16c4
      End Get
    End Property

  End Class

End Class

Partial Public Class ds750_023
    Inherits DataSetBase


#Region " class _750_023DataTable "

    Partial Public Class _750_023DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' The column accessors continue in this declaration of the same nested class. Partial
        ''' declarations merge into one type, so the dc fields assigned in InitClass are the ones
        ''' returned here.
        ''' </summary>
        Public ReadOnly Property Q16c5Column() As DataColumn
            Get
                Return Me.dcQ16c5
            End Get
        End Property

        Public ReadOnly Property Q16c6Column() As DataColumn
            Get
                Return Me.dcQ16c6
            End Get
        End Property

        Public ReadOnly Property Q16c7Column() As DataColumn
            Get
                Return Me.dcQ16c7
            End Get
        End Property

        Public ReadOnly Property Q17c1Column() As DataColumn
            Get
                Return Me.dcQ17c1
            End Get
        End Property

        Public ReadOnly Property Q17c2Column() As DataColumn
            Get
                Return Me.dcQ17c2
            End Get
        End Property

        Public ReadOnly Property Q17c3Column() As DataColumn
            Get
                Return Me.dcQ17c3
            End Get
        End Property

        Public ReadOnly Property Q17c4Column() As DataColumn
            Get
                Return Me.dcQ17c4
            End Get
        End Property

        Public ReadOnly Property Q17c5Column() As DataColumn
            Get
                Return Me.dcQ17c5
            End Get
        End Property

        Public ReadOnly Property Q17c6Column() As DataColumn
            Get
                Return Me.dcQ17c6
            End Get
        End Property

        Public ReadOnly Property Q17c7Column() As DataColumn
            Get
                Return Me.dcQ17c7
            End Get
        End Property

        Public ReadOnly Property Q18c1Column() As DataColumn
            Get
                Return Me.dcQ18c1
            End Get
        End Property

        Public ReadOnly Property Q18c2Column() As DataColumn
            Get
                Return Me.dcQ18c2
            End Get
        End Property

        Public ReadOnly Property Q18c3Column() As DataColumn
            Get
                Return Me.dcQ18c3
            End Get
        End Property

        Public ReadOnly Property Q18ImpSostColumn() As DataColumn
            Get
                Return Me.dcQ18ImpSost
            End Get
        End Property

        Public ReadOnly Property Q18ImpSostPrecColumn() As DataColumn
            Get
                Return Me.dcQ18ImpSostPrec
            End Get
        End Property

        Public ReadOnly Property Q19Column() As DataColumn
            Get
                Return Me.dcQ19
            End Get
        End Property

        Public ReadOnly Property Q19IIRataColumn() As DataColumn
            Get
                Return Me.dcQ19IIRata
            End Get
        End Property

        Public ReadOnly Property Q19IIRataIntColumn() As DataColumn
            Get
                Return Me.dcQ19IIRataInt
            End Get
        End Property

        Public ReadOnly Property Q19IIRataTotColumn() As DataColumn
            Get
                Return Me.dcQ19IIRataTot
            End Get
        End Property

        Public ReadOnly Property Q19IIIRataColumn() As DataColumn
            Get
                Return Me.dcQ19IIIRata
            End Get
        End Property

        Public ReadOnly Property Q19IIIRataIntColumn() As DataColumn
            Get
                Return Me.dcQ19IIIRataInt
            End Get
        End Property

        Public ReadOnly Property Q19IIIRataTotColumn() As DataColumn
            Get
                Return Me.dcQ19IIIRataTot
            End Get
        End Property

        Public ReadOnly Property Q21c1Column() As DataColumn
            Get
                Return Me.dcQ21c1
            End Get
        End Property

        Public ReadOnly Property Q21c2Column() As DataColumn
            Get
                Return Me.dcQ21c2
            End Get
        End Property

        Public ReadOnly Property Q21c3Column() As DataColumn
            Get
                Return Me.dcQ21c3
            End Get
        End Property

        Public ReadOnly Property Q21c4Column() As DataColumn
            Get
                Return Me.dcQ21c4
            End Get
        End Property

        Public ReadOnly Property Q21c5Column() As DataColumn
            Get
                Return Me.dcQ21c5
            End Get
        End Property

        Public ReadOnly Property Q22c1Column() As DataColumn
            Get
                Return Me.dcQ22c1
            End Get
        End Property

        Public ReadOnly Property Q22c2Column() As DataColumn
            Get
                Return Me.dcQ22c2
            End Get
        End Property

        Public ReadOnly Property Q22c3Column() As DataColumn
            Get
                Return Me.dcQ22c3
            End Get
        End Property

        Public ReadOnly Property Q22c5Column() As DataColumn
            Get
                Return Me.dcQ22c5
            End Get
        End Property

        Public ReadOnly Property Q23Column() As DataColumn
            Get
                Return Me.dcQ23
            End Get
        End Property

        Public ReadOnly Property Q24Column() As DataColumn
            Get
                Return Me.dcQ24
            End Get
        End Property

        Public ReadOnly Property Q24IIRataColumn() As DataColumn
            Get
                Return Me.dcQ24IIRata
            End Get
        End Property

        Public ReadOnly Property Q24IIRataIntColumn() As DataColumn
            Get
                Return Me.dcQ24IIRataInt
            End Get
        End Property

        Public ReadOnly Property Q24IIRataTotColumn() As DataColumn
            Get
                Return Me.dcQ24IIRataTot
            End Get
        End Property

        Public ReadOnly Property Q24IIIRataColumn() As DataColumn
            Get
                Return Me.dcQ24IIIRata
            End Get
        End Property

        Public ReadOnly Property Q24IIIRataIntColumn() As DataColumn
            Get
                Return Me.dcQ24IIIRataInt
            End Get
        End Property

        Public ReadOnly Property Q24IIIRataTotColumn() As DataColumn
            Get
                Return Me.dcQ24IIIRataTot
            End Get
        End Property

        Public ReadOnly Property Q25c1Column() As DataColumn
            Get
                Return Me.dcQ25c1
            End Get
        End Property

        Public ReadOnly Property Q25c2Column() As DataColumn
            Get
                Return Me.dcQ25c2
            End Get
        End Property

        Public ReadOnly Property Q25c3Column() As DataColumn
            Get
                Return Me.dcQ25c3
            End Get
        End Property

        Public ReadOnly Property Q25c4Column() As DataColumn
            Get
                Return Me.dcQ25c4
            End Get
        End Property

        Public ReadOnly Property Q25c5Column() As DataColumn
            Get
                Return Me.dcQ25c5
            End Get
        End Property

        Public ReadOnly Property Q25c6Column() As DataColumn
            Get
                Return Me.dcQ25c6
            End Get
        End Property

        Public ReadOnly Property NumMod_VIBColumn() As DataColumn
            Get
                Return Me.dcNumMod_VIB
            End Get
        End Property

        Public ReadOnly Property TotImpVI_IresColumn() As DataColumn
            Get
                Return Me.dcTotImpVI_Ires
            End Get
        End Property

        Public ReadOnly Property TotImpVI_IrapColumn() As DataColumn
            Get
                Return Me.dcTotImpVI_Irap
            End Get
        End Property

        Public ReadOnly Property Q28MaggValRedColumn() As DataColumn
            Get
                Return Me.dcQ28MaggValRed
            End Get
        End Property

        Public ReadOnly Property Q28MaggValIrapColumn() As DataColumn
            Get
                Return Me.dcQ28MaggValIrap
            End Get
        End Property

        Public ReadOnly Property Q28AliqIrapColumn() As DataColumn
            Get
                Return Me.dcQ28AliqIrap
            End Get
        End Property

        Public ReadOnly Property Q28ImpIrapColumn() As DataColumn
            Get
                Return Me.dcQ28ImpIrap
            End Get
        End Property

        Public ReadOnly Property Q28AliqMaggIrapColumn() As DataColumn
            Get
                Return Me.dcQ28AliqMaggIrap
            End Get
        End Property

        Public ReadOnly Property Q28ImpMaggIrapColumn() As DataColumn
            Get
                Return Me.dcQ28ImpMaggIrap
            End Get
        End Property

        Public ReadOnly Property Q28TotColumn() As DataColumn
            Get
                Return Me.dcQ28Tot
            End Get
        End Property

        Public ReadOnly Property Q49ReddColumn() As DataColumn
            Get
                Return Me.dcQ49Redd
            End Get
        End Property

        Public ReadOnly Property Q49ImpostaColumn() As DataColumn
            Get
                Return Me.dcQ49Imposta
            End Get
        End Property

        Public ReadOnly Property Q49EccPrecColumn() As DataColumn
            Get
                Return Me.dcQ49EccPrec
            End Get
        End Property

        Public ReadOnly Property Q49EccF24Column() As DataColumn
            Get
                Return Me.dcQ49EccF24
            End Get
        End Property

        Public ReadOnly Property Q49IAccdovutoColumn() As DataColumn
            Get
                Return Me.dcQ49IAccdovuto
            End Get
        End Property

        Public ReadOnly Property Q49IAccverColumn() As DataColumn
            Get
                Return Me.dcQ49IAccver
            End Get
        End Property

        Public ReadOnly Property Q49IIAccdovutoColumn() As DataColumn
            Get
                Return Me.dcQ49IIAccdovuto
            End Get
        End Property

        Public ReadOnly Property Q49IIAccverColumn() As DataColumn
            Get
                Return Me.dcQ49IIAccver
            End Get
        End Property

        Public ReadOnly Property Q49AccontoColumn() As DataColumn
            Get
                Return Me.dcQ49Acconto
            End Get
        End Property

        Public ReadOnly Property Q49ImpDebColumn() As DataColumn
            Get
                Return Me.dcQ49ImpDeb
            End Get
        End Property

        Public ReadOnly Property Q49ImpCreColumn() As DataColumn
            Get
                Return Me.dcQ49ImpCre
            End Get
        End Property

        Public ReadOnly Property NumMod_XIXColumn() As DataColumn
            Get
                Return Me.dcNumMod_XIX
            End Get
        End Property

        Public ReadOnly Property Q69ImpCod1Column() As DataColumn
            Get
                Return Me.dcQ69ImpCod1
            End Get
        End Property

        Public ReadOnly Property ProventiNoleggioColumn() As DataColumn
            Get
                Return Me.dcProventiNoleggio
            End Get
        End Property

        Public ReadOnly Property ImpostaNoleggioColumn() As DataColumn
            Get
                Return Me.dcImpostaNoleggio
            End Get
        End Property

        Public ReadOnly Property Q94ValNorColumn() As DataColumn
            Get
                Return Me.dcQ94ValNor
            End Get
        End Property

        Public ReadOnly Property Q94CosFisColumn() As DataColumn
            Get
                Return Me.dcQ94CosFis
            End Get
        End Property

        Public ReadOnly Property Q94DifferColumn() As DataColumn
            Get
                Return Me.dcQ94Differ
            End Get
        End Property

        Public ReadOnly Property Q95ValNorColumn() As DataColumn
            Get
                Return Me.dcQ95ValNor
            End Get
        End Property

        Public ReadOnly Property Q95CosFisColumn() As DataColumn
            Get
                Return Me.dcQ95CosFis
            End Get
        End Property

        Public ReadOnly Property Q95DifferColumn() As DataColumn
            Get
                Return Me.dcQ95Differ
            End Get
        End Property

        Public ReadOnly Property Q96ImponColumn() As DataColumn
            Get
                Return Me.dcQ96Impon
            End Get
        End Property

        Public ReadOnly Property Q96SocNoOpColumn() As DataColumn
            Get
                Return Me.dcQ96SocNoOp
            End Get
        End Property

        Public ReadOnly Property Q96ImpSosColumn() As DataColumn
            Get
                Return Me.dcQ96ImpSos
            End Get
        End Property

        Public ReadOnly Property Q97ImponColumn() As DataColumn
            Get
                Return Me.dcQ97Impon
            End Get
        End Property

        Public ReadOnly Property Q97ImpSosColumn() As DataColumn
            Get
                Return Me.dcQ97ImpSos
            End Get
        End Property

        Public ReadOnly Property DataScadColumn() As DataColumn
            Get
                Return Me.dcDataScad
            End Get
        End Property

        Public ReadOnly Property Q98UtilieRisColumn() As DataColumn
            Get
                Return Me.dcQ98UtilieRis
            End Get
        End Property

        Public ReadOnly Property Q98ImpSostColumn() As DataColumn
            Get
                Return Me.dcQ98ImpSost
            End Get
        End Property

        Public ReadOnly Property Q110ValMaggColumn() As DataColumn
            Get
                Return Me.dcQ110ValMagg
            End Get
        End Property

        Public ReadOnly Property Q110ImpColumn() As DataColumn
            Get
                Return Me.dcQ110Imp
            End Get
        End Property

        Public ReadOnly Property Q110AliqColumn() As DataColumn
            Get
                Return Me.dcQ110Aliq
            End Get
        End Property

        Public ReadOnly Property Q111ValMaggColumn() As DataColumn
            Get
                Return Me.dcQ111ValMagg
            End Get
        End Property

        Public ReadOnly Property Q111ValElimColumn() As DataColumn
            Get
                Return Me.dcQ111ValElim
            End Get
        End Property

        Public ReadOnly Property Q111DiffColumn() As DataColumn
            Get
                Return Me.dcQ111Diff
            End Get
        End Property

        Public ReadOnly Property Q111ImpColumn() As DataColumn
            Get
                Return Me.dcQ111Imp
            End Get
        End Property

        Public ReadOnly Property Q112ValIscrColumn() As DataColumn
            Get
                Return Me.dcQ112ValIscr
            End Get
        End Property

        Public ReadOnly Property Q112ImpColumn() As DataColumn
            Get
                Return Me.dcQ112Imp
            End Get
        End Property

        Public ReadOnly Property Q112ImpDaVersColumn() As DataColumn
            Get
                Return Me.dcQ112ImpDaVers
            End Get
        End Property

        Public ReadOnly Property Q112IRataDaVersColumn() As DataColumn
            Get
                Return Me.dcQ112IRataDaVers
            End Get
        End Property

        Public ReadOnly Property Q112IIRataDaVersColumn() As DataColumn
            Get
                Return Me.dcQ112IIRataDaVers
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArcColumn, Sys_IdentityColumn and Sys_NumDicColumn return the three columns that
        ''' InitClass gives special rules: a key member, an AutoIncrement counter and a required
        ''' value.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        ''' <summary>
        ''' Reading a row through this column with the indexer is a direct way to get the number
        ''' AutoIncrement assigned to it.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Count is the size of the Rows collection. This still includes rows marked Deleted by
        ''' DataRow.Delete until AcceptChanges, while rows taken out with Remove_750_023Row are no
        ''' longer counted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The default Item property lets callers write table(0) and get a typed row. The index is
        ''' zero-based, and an out-of-range index raises an IndexOutOfRangeException. A Deleted row
        ''' is still returned, but reading its current values fails with a
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_023Row
            Get
                Return CType(Me.Rows.Item(index), _750_023Row)
            End Get
        End Property

        ''' <summary>
        ''' Clone copies the schema, columns and constraints included, without any rows.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            ' DataTable.Clone builds the copy through the table's own runtime type, so the CType
            ' to _750_023DataTable succeeds. InitVars then runs on oNewT, not on Me, so whatever
            ' setup it performs applies to the copy before the copy is returned.
            Dim oNewT As _750_023DataTable = CType(MyBase.Clone, _750_023DataTable)
            oNewT.InitVars()
            Return oNewT
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, which is why the result can be cast to
        ''' _750_023Row. The row follows this table's schema but stays detached until
        ''' Add_750_023Row; its numeric cells start as DBNull, and Sys_NumDic must be set before
        ''' adding.
        ''' </summary>
        Public Function New_750_023Row() As _750_023Row
            Return CType(Me.NewRow, _750_023Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely and leaves it Detached, so the
        ''' table's change tracking records no deletion. Calling Delete on the row instead marks it
        ''' Deleted and keeps it in the table until AcceptChanges.
        ''' </summary>
        Public Sub Remove_750_023Row(ByVal row As _750_023Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows.Add checks the row against the schema when it is attached. A duplicate ChiavePadre,
        ''' ChiaveCustom, Sys_NumArc triple raises ConstraintException; DBNull in Sys_NumDic raises
        ''' NoNullAllowedException; a row already in a table or created by another table raises
        ''' ArgumentException.
        ''' </summary>
        Public Sub Add_750_023Row(ByVal row As _750_023Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumeration yields each row as Object, and each one is a _750_023Row. This is what lets
        ''' a For Each run directly over the table. Adding or removing rows while such a loop is
        ''' running makes the enumerator throw an InvalidOperationException.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Every row the table creates, whether through NewRow, loading or importing, is built
        ''' here, so each row of this table is a _750_023Row. The casts in Item, New_750_023Row and
        ''' FindByKey rely on that.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_023Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' This must name the same type NewRowFromBuilder builds, or the table's typed row
            ' arrays would not match bridator rows.
            Return GetType(_750_023Row)
        End Function

        ''' <summary>
        ''' Looks a row up by the primary key built in InitClass; the three values must come in key
        ''' order, ChiavePadre, ChiaveCustom, Sys_NumArc. For example, FindByKey("0001", "001",
        ''' "002") returns the row whose cells hold those texts, or Nothing when no row does, and
        ''' CType passes Nothing through unchanged.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_023Row
            ' Rows.Find needs the table to have a primary key and raises
            ' MissingPrimaryKeyException without one. The constraint in InitClass provides it, and
            ' passing other than three values raises an ArgumentException.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_023Row)
        End Function
    End Class

#End Region

#Region " class _750_023Row "

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_023Row
        Inherits DataRowBase

        ''' <summary>
        ''' Rows are built only by the table, through NewRowFromBuilder, which passes its
        ''' DataRowBuilder here. The constructor is Friend, so code outside the assembly cannot
        ''' create rows of this type directly.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cast once and kept in dt750_023, so every property below reaches
            ' its DataColumn through a typed reference instead of casting Me.Table on each access.
            ' The cast holds because only _750_023DataTable builds these rows.
            Me.dt750_023 = CType(Me.Table, _750_023DataTable)
        End Sub

        ''' <summary>
        ''' FLAG shows the long form used by the first properties. The getter reads the cell into
        ''' obj, lets GetFieldString turn it into the returned String, and then assigns obj back to
        ''' the cell. The setter hands obj and the new value to SetField and then stores obj in the
        ''' cell.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.FLAGColumn
                obj = Me(ind)
                FLAG = GetFieldString(obj, dt750_023.FLAGColumn.ColumnName)
                ' Assigning the cell inside a getter goes through the DataRow indexer like any
                ' other write, so it raises the table's ColumnChanging and ColumnChanged events
                ' even when obj holds the same value that was read.
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.FLAGColumn
                obj = Me(ind)
                ' The row changes only through the assignment on the next line, which stores obj
                ' rather than Value, so the new content is whatever SetField has placed in obj.
                SetField(obj, Value, dt750_023.FLAGColumn.ColumnName)
                ' If obj now holds a string longer than the column's MaxLength of one, this
                ' assignment raises an ArgumentException and the cell keeps its earlier content.
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' DatVar uses the same read, convert and write-back steps as FLAG. Its column takes up to
        ''' six characters, so a seven-character value is refused when obj is stored.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.DatVarColumn
                obj = Me(ind)
                DatVar = GetFieldString(obj, dt750_023.DatVarColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.DatVarColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.DatVarColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' OraVar follows the same pattern with a four-character limit.
        ''' </summary>
        Public Property OraVar() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.OraVarColumn
                obj = Me(ind)
                OraVar = GetFieldString(obj, dt750_023.OraVarColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.OraVarColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.OraVarColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' FlagEdit is a one-character column like FLAG and goes through the same GetFieldString
        ''' and SetField steps.
        ''' </summary>
        Public Property FlagEdit() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.FlagEditColumn
                obj = Me(ind)
                FlagEdit = GetFieldString(obj, dt750_023.FlagEditColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.FlagEditColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.FlagEditColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre is part of the primary key. Setting it on a row already in the table
        ''' rechecks the key when obj is stored, so a value that makes ChiavePadre, ChiaveCustom and
        ''' Sys_NumArc equal to another row's raises a ConstraintException.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ChiavePadreColumn
                obj = Me(ind)
                ChiavePadre = GetFieldString(obj, dt750_023.ChiavePadreColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ChiavePadreColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ChiavePadreColumn.ColumnName)
                ' Storing obj also updates the table's key index, so FindByKey finds the row under
                ' its new ChiavePadre immediately.
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' ChiaveCustom is the second key member and accepts at most three characters. The same
        ''' uniqueness check as for ChiavePadre applies when the cell is stored.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ChiaveCustomColumn
                obj = Me(ind)
                ChiaveCustom = GetFieldString(obj, dt750_023.ChiaveCustomColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ChiaveCustomColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ChiaveCustomColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' ForzaQuadro is a one-character column with no check beyond its MaxLength.
        ''' </summary>
        Public Property ForzaQuadro() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ForzaQuadroColumn
                obj = Me(ind)
                ForzaQuadro = GetFieldString(obj, dt750_023.ForzaQuadroColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ForzaQuadroColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ForzaQuadroColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' Calc_Q reads through GetFieldShort, which takes no bolNegative flag, so there is no
        ''' second overload. Writes through this property are limited to the two values listed in
        ''' the setter.
        ''' </summary>
        Public Property Calc_Q() As Short
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Calc_QColumn
                obj = Me(ind)
                Calc_Q = GetFieldShort(obj, dt750_023.Calc_QColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Short)
                Dim ind As DataColumn
                Dim obj As Object

                ' The check looks for the decimal text of Value inside the string 0|1. For Value 1
                ' the text 1 is found and the write goes ahead; for 2 or -1 the text is not a
                ' substring, so the write is refused. No other Short produces text found in that
                ' string, so only 0 and 1 pass.
                If Not "0|1".Contains(Value.ToString) Then
                    ' A refused value is reported only by this modal message, which names the
                    ' value, the column Calc_Q and the table. The caller gets no exception or
                    ' return value, and execution continues once the box is closed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Q della tabella 750_023", Value.ToString))
                    ' Leaving here skips the write below, so the cell keeps whatever it held
                    ' before, DBNull included on a new row.
                    Exit Property
                End If

                ind = dt750_023.Calc_QColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.Calc_QColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' Q1 is read with GetFieldlong and a bolNegative argument of False. The read-only
        ''' Q1(bolNegative) overload below performs the same read with a flag the caller chooses.
        ''' </summary>
        Public Property Q1() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q1Column
                obj = Me(ind)
                Q1 = GetFieldlong(obj, dt750_023.Q1Column.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q1Column
                obj = Me(ind)
                ' Value is a Long. The cell keeps whatever SetField puts in obj, so the column's
                ' own data type decides whether a value outside bridator range is accepted.
                SetField(obj, Value, dt750_023.Q1Column.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic tells the two Q1 properties apart by their parameter list: row.Q1 uses the
        ''' parameterless one and row.Q1(True) uses this one. Because this overload is ReadOnly,
        ''' every assignment to Q1 goes through the parameterless setter.
        ''' </summary>
        Public ReadOnly Property Q1(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q1Column
                obj = Me(ind)
                Q1 = GetFieldlong(obj, dt750_023.Q1Column.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        ''' <summary>
        ''' PlusvCaf, TotPlusv, ImpSosDov, CredImpr and ImpSosVers repeat the Q1 shape. Each has a
        ''' read-write Long property that passes False to GetFieldlong and a read-only overload that
        ''' passes the caller's flag.
        ''' </summary>
        Public Property PlusvCaf() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.PlusvCafColumn
                obj = Me(ind)
                PlusvCaf = GetFieldlong(obj, dt750_023.PlusvCafColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.PlusvCafColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.PlusvCafColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' As in Q1, this getter writes obj back into the cell after reading, so even this
        ''' read-only overload performs a cell assignment on every call.
        ''' </summary>
        Public ReadOnly Property PlusvCaf(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.PlusvCafColumn
                obj = Me(ind)
                PlusvCaf = GetFieldlong(obj, dt750_023.PlusvCafColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property

        ''' <summary>
        ''' TotPlusv stands next to PlusvCaf but is stored on its own, so setting PlusvCaf does not
        ''' change TotPlusv.
        ''' </summary>
        Public Property TotPlusv() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.TotPlusvColumn
                obj = Me(ind)
                TotPlusv = GetFieldlong(obj, dt750_023.TotPlusvColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.TotPlusvColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.TotPlusvColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property TotPlusv(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.TotPlusvColumn
                obj = Me(ind)
                TotPlusv = GetFieldlong(obj, dt750_023.TotPlusvColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        Public Property ImpSosDov() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosDovColumn
                obj = Me(ind)
                ImpSosDov = GetFieldlong(obj, dt750_023.ImpSosDovColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosDovColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ImpSosDovColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property ImpSosDov(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosDovColumn
                obj = Me(ind)
                ImpSosDov = GetFieldlong(obj, dt750_023.ImpSosDovColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        ''' <summary>
        ''' CredImpr follows the same Long pattern. How a negative stored amount comes back is left
        ''' to GetFieldlong and the flag the caller passes.
        ''' </summary>
        Public Property CredImpr() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.CredImprColumn
                obj = Me(ind)
                CredImpr = GetFieldlong(obj, dt750_023.CredImprColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.CredImprColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.CredImprColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property CredImpr(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.CredImprColumn
                obj = Me(ind)
                CredImpr = GetFieldlong(obj, dt750_023.CredImprColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        ''' <summary>
        ''' ImpSosVers uses the same long form as Q1 and is the last Long property before the
        ''' NumMod_III counter.
        ''' </summary>
        Public Property ImpSosVers() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosVersColumn
                obj = Me(ind)
                ImpSosVers = GetFieldlong(obj, dt750_023.ImpSosVersColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosVersColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ImpSosVersColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property ImpSosVers(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosVersColumn
                obj = Me(ind)
                ImpSosVers = GetFieldlong(obj, dt750_023.ImpSosVersColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        ''' <summary>
        ''' NumMod_III is a Short counter read through GetFieldShort. Unlike Calc_Q, its setter
        ''' accepts any Short without a check.
        ''' </summary>
        Public Property NumMod_III() As Short
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.NumMod_IIIColumn
                obj = Me(ind)
                NumMod_III = GetFieldShort(obj, dt750_023.NumMod_IIIColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Short)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.NumMod_IIIColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.NumMod_IIIColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' Q13c1 still uses the long form with obj, while the properties from Q14NumRate onward
        ''' pass Me(column) straight to the helpers. Both forms reach the same cell with the same
        ''' helper.
        ''' </summary>
        Public Property Q13c1() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c1Column
                obj = Me(ind)
                Q13c1 = GetFieldlong(obj, dt750_023.Q13c1Column.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c1Column
                obj = Me(ind)
                SetField(obj, Value, dt750_023.Q13c1Column.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        ''' <summary>
        ''' Q13c1(bolNegative) is the last flagged overload written in the long form with obj; the
        ''' later ones call the helper directly on the cell.
        ''' </summary>
        Public ReadOnly Property Q13c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c1Column
                obj = Me(ind)
                Q13c1 = GetFieldlong(obj, dt750_023.Q13c1Column.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        ''' <summary>
        ''' This is the long-form setter for Q13c2. Its read-only bolNegative overload is declared
        ''' at the start of the next Partial declaration of the same class.
        ''' </summary>
        Public Property Q13c2() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c2Column
                obj = Me(ind)
                Q13c2 = GetFieldlong(obj, dt750_023.Q13c2Column.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c2Column
                obj = Me(ind)
                SetField(obj, Value, dt750_023.Q13c2Column.ColumnName)
                Me(ind) = obj
            End Set
        End Property


    End Class
#End Region

End Class

Partial Public Class ds750_023
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_023Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' This overload passes Me(dt750_023.Q13c2Column) straight to GetFieldlong and has no
        ''' explicit write-back. If that parameter of GetFieldlong is ByRef, Visual Basic still
        ''' copies it back into the cell after the call, because the argument is the row's default
        ''' property.
        ''' </summary>
        Public ReadOnly Property Q13c2(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q13c2Column),dt750_023.Q13c2Column.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only Short field here, and bridator reader takes no negative-value flag, so it
        ''' has no flagged overload.
        ''' </summary>
        Public Property Q14NumRate As Short
            Get
                ' Q14NumRate's setter has no value check, unlike Calc_Q, so any Short, negatives
                ' included, is passed on to SetField.
                Return GetFieldShort(Me(dt750_023.Q14NumRateColumn),dt750_023.Q14NumRateColumn.ColumnName)
            End Get
            Set
                ' No local variable is used here: the row's default property is the first
                ' argument. Visual Basic copies a ByRef argument of that kind back into the
                ' property after the call, which is how SetField's result reaches the cell in this
                ' compact form.
                SetField(Me(dt750_023.Q14NumRateColumn),  value, dt750_023.Q14NumRateColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Q14 is the Long amount of the Q14 block. Its four instalment groups below are Decimal
        ''' and are read with GetFieldDec instead of GetFieldlong.
        ''' </summary>
        Public Property Q14 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q14Column),dt750_023.Q14Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14Column),  value, dt750_023.Q14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q14Column),dt750_023.Q14Column.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The instalment accessors use GetFieldDec, which takes the same bolNegative flag as
        ''' GetFieldlong. The parameterless form passes False and the overload passes the caller's
        ''' choice.
        ''' </summary>
        Public Property Q14IIRata As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataColumn),dt750_023.Q14IIRataColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIRataColumn),  value, dt750_023.Q14IIRataColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIRata(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataColumn),dt750_023.Q14IIRataColumn.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q14IIRataInt and Q14IIRataTot are separate Decimal cells, so writing Q14IIRata leaves
        ''' both of them as they were.
        ''' </summary>
        Public Property Q14IIRataInt As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataIntColumn),dt750_023.Q14IIRataIntColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIRataIntColumn),  value, dt750_023.Q14IIRataIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIRataInt(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataIntColumn),dt750_023.Q14IIRataIntColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IIRataTot As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataTotColumn),dt750_023.Q14IIRataTotColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIRataTotColumn),  value, dt750_023.Q14IIRataTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIRataTot(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataTotColumn),dt750_023.Q14IIRataTotColumn.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This block follows the same Rata, RataInt, RataTot pattern as instalment II, with bridator
        ''' own independent columns.
        ''' </summary>
        Public Property Q14IIIRata As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataColumn),dt750_023.Q14IIIRataColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIIRataColumn),  value, dt750_023.Q14IIIRataColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flagged III overloads mirror the II ones exactly, passing bolNegative to GetFieldDec
        ''' for the III columns.
        ''' </summary>
        Public ReadOnly Property Q14IIIRata(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataColumn),dt750_023.Q14IIIRataColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IIIRataInt As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataIntColumn),dt750_023.Q14IIIRataIntColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIIRataIntColumn),  value, dt750_023.Q14IIIRataIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIIRataInt(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataIntColumn),dt750_023.Q14IIIRataIntColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IIIRataTot As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataTotColumn),dt750_023.Q14IIIRataTotColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIIRataTotColumn),  value, dt750_023.Q14IIIRataTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIIRataTot(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataTotColumn),dt750_023.Q14IIIRataTotColumn.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Group IV starts here and group V follows, each repeating the Rata, RataInt, RataTot
        ''' trio. A change to how one trio is read or written has to be repeated in every group of
        ''' Q14, Q19 and Q24 to keep them alike.
        ''' </summary>
        Public Property Q14IVRata As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataColumn),dt750_023.Q14IVRataColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IVRataColumn),  value, dt750_023.Q14IVRataColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IVRata(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataColumn),dt750_023.Q14IVRataColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IVRataInt As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataIntColumn),dt750_023.Q14IVRataIntColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IVRataIntColumn),  value, dt750_023.Q14IVRataIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IVRataInt(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataIntColumn),dt750_023.Q14IVRataIntColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IVRataTot As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataTotColumn),dt750_023.Q14IVRataTotColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IVRataTotColumn),  value, dt750_023.Q14IVRataTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IVRataTot(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataTotColumn),dt750_023.Q14IVRataTotColumn.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Group V is the last Q14 instalment group. The schema has no group IV or V for Q19 or
        ''' Q24.
        ''' </summary>
        Public Property Q14VRata As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataColumn),dt750_023.Q14VRataColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14VRataColumn),  value, dt750_023.Q14VRataColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14VRata(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataColumn),dt750_023.Q14VRataColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14VRataInt As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataIntColumn),dt750_023.Q14VRataIntColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14VRataIntColumn),  value, dt750_023.Q14VRataIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14VRataInt(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataIntColumn),dt750_023.Q14VRataIntColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14VRataTot As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataTotColumn),dt750_023.Q14VRataTotColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14VRataTotColumn),  value, dt750_023.Q14VRataTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14VRataTot(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataTotColumn),dt750_023.Q14VRataTotColumn.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q15c1 to Q15c7 return to Long amounts, each with its own column and the usual pair of
        ''' accessors.
        ''' </summary>
        Public Property Q15c1 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c1Column),dt750_023.Q15c1Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c1Column),  value, dt750_023.Q15c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each Q15 flagged overload reads the same cell as its read-write property, so the two
        ''' differ only in the flag they pass to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property Q15c1(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c1Column),dt750_023.Q15c1Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c2 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c2Column),dt750_023.Q15c2Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c2Column),  value, dt750_023.Q15c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c2(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c2Column),dt750_023.Q15c2Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c3 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c3Column),dt750_023.Q15c3Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c3Column),  value, dt750_023.Q15c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c3(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c3Column),dt750_023.Q15c3Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c4 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c4Column),dt750_023.Q15c4Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c4Column),  value, dt750_023.Q15c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c4(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c4Column),dt750_023.Q15c4Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c5 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c5Column),dt750_023.Q15c5Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c5Column),  value, dt750_023.Q15c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c5(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c5Column),dt750_023.Q15c5Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c6 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c6Column),dt750_023.Q15c6Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c6Column),  value, dt750_023.Q15c6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c6(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c6Column),dt750_023.Q15c6Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c7 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c7Column),dt750_023.Q15c7Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c7Column),  value, dt750_023.Q15c7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c7(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c7Column),dt750_023.Q15c7Column.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q16c3 opens the Q16 group, whose columns in InitClass run from c3 to c7. Its flagged
        ''' overload follows immediately, while Q16c4's comes at the start of the next Partial
        ''' declaration.
        ''' </summary>
        Public Property Q16c3 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q16c3Column),dt750_023.Q16c3Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q16c3Column),  value, dt750_023.Q16c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q16c3(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q16c3Column),dt750_023.Q16c3Column.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q16c4's getter and setter close this declaration; its read-only Q16c4(bolNegative)
        ''' overload follows at the start of the next one.
        ''' </summary>
        Public Property Q16c4 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q16c4Column),dt750_023.Q16c4Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q16c4Column),  value, dt750_023.Q16c4Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_023
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_023Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' The properties in this declaration qualify every call with Me., which does not change
        ''' behaviour: Me.GetFieldlong and Me(...) resolve to the same inherited members as the
        ''' unqualified calls elsewhere.
        ''' </summary>
        Public ReadOnly Property Q16c4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c4Column), Me.dt750_023.Q16c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q16c5's setter passes Me(Me.dt750_023.Q16c5Column) to SetField, so storing the value
        ''' relies on the same ByRef copy-back as the compact Q14 setters.
        ''' </summary>
        Public Property Q16c5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c5Column), Me.dt750_023.Q16c5Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q16c5Column), value, Me.dt750_023.Q16c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q16c5(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c5Column), Me.dt750_023.Q16c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q16c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c6Column), Me.dt750_023.Q16c6Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q16c6Column), value, Me.dt750_023.Q16c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q16c6(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c6Column), Me.dt750_023.Q16c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q16c7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c7Column), Me.dt750_023.Q16c7Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q16c7Column), value, Me.dt750_023.Q16c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q16c7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c7Column), Me.dt750_023.Q16c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q17c1 to Q17c7 form a seven-column Long group, each with the standard read-write
        ''' property and a read-only flagged overload.
        ''' </summary>
        Public Property Q17c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c1Column), Me.dt750_023.Q17c1Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c1Column), value, Me.dt750_023.Q17c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c1Column), Me.dt750_023.Q17c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c2Column), Me.dt750_023.Q17c2Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c2Column), value, Me.dt750_023.Q17c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c2Column), Me.dt750_023.Q17c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c3Column), Me.dt750_023.Q17c3Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c3Column), value, Me.dt750_023.Q17c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c3Column), Me.dt750_023.Q17c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c4Column), Me.dt750_023.Q17c4Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c4Column), value, Me.dt750_023.Q17c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c4Column), Me.dt750_023.Q17c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c5Column), Me.dt750_023.Q17c5Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c5Column), value, Me.dt750_023.Q17c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c5(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c5Column), Me.dt750_023.Q17c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c6Column), Me.dt750_023.Q17c6Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c6Column), value, Me.dt750_023.Q17c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c6(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c6Column), Me.dt750_023.Q17c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c7Column), Me.dt750_023.Q17c7Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c7Column), value, Me.dt750_023.Q17c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c7Column), Me.dt750_023.Q17c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q18c1 to Q18c3 hold three Long amounts, followed by Q18ImpSost and Q18ImpSostPrec.
        ''' </summary>
        Public Property Q18c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c1Column), Me.dt750_023.Q18c1Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18c1Column), value, Me.dt750_023.Q18c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18c1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c1Column), Me.dt750_023.Q18c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q18c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c2Column), Me.dt750_023.Q18c2Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18c2Column), value, Me.dt750_023.Q18c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c2Column), Me.dt750_023.Q18c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q18c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c3Column), Me.dt750_023.Q18c3Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18c3Column), value, Me.dt750_023.Q18c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18c3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c3Column), Me.dt750_023.Q18c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q18ImpSost and Q18ImpSostPrec are read and written independently. Setting one neither
        ''' copies into nor compares against the other.
        ''' </summary>
        Public Property Q18ImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18ImpSostColumn), Me.dt750_023.Q18ImpSostColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18ImpSostColumn), value, Me.dt750_023.Q18ImpSostColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18ImpSost(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18ImpSostColumn), Me.dt750_023.Q18ImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q18ImpSostPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18ImpSostPrecColumn), Me.dt750_023.Q18ImpSostPrecColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18ImpSostPrecColumn), value, Me.dt750_023.Q18ImpSostPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18ImpSostPrec(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18ImpSostPrecColumn), Me.dt750_023.Q18ImpSostPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q19 is the Long amount heading the Q19 block; its instalment groups II and III below are
        ''' Decimal.
        ''' </summary>
        Public Property Q19() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q19Column), Me.dt750_023.Q19Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19Column), value, Me.dt750_023.Q19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q19Column), Me.dt750_023.Q19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q19IIRata's getter passes False to GetFieldDec, so a caller that needs the flag set
        ''' reads through the Q19IIRata(bolNegative) overload instead.
        ''' </summary>
        Public Property Q19IIRata() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataColumn), Me.dt750_023.Q19IIRataColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIRataColumn), value, Me.dt750_023.Q19IIRataColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload differs from Q19IIRata only in passing bolNegative, so any difference in
        ''' the returned Decimal comes from GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q19IIRata(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataColumn), Me.dt750_023.Q19IIRataColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' RataInt is read and written the same way as Rata, through GetFieldDec and SetField on
        ''' bridator own column.
        ''' </summary>
        Public Property Q19IIRataInt() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataIntColumn), Me.dt750_023.Q19IIRataIntColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIRataIntColumn), value, Me.dt750_023.Q19IIRataIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIRataInt(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataIntColumn), Me.dt750_023.Q19IIRataIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The Tot column is stored on bridator own, like Rata and RataInt. Nothing in these accessors
        ''' computes it from the other two, so the code that fills the row has to keep the three
        ''' consistent.
        ''' </summary>
        Public Property Q19IIRataTot() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataTotColumn), Me.dt750_023.Q19IIRataTotColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIRataTotColumn), value, Me.dt750_023.Q19IIRataTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIRataTot(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataTotColumn), Me.dt750_023.Q19IIRataTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Group III of Q19 repeats group II's three Decimal cells and is the last Q19 group in the
        ''' schema.
        ''' </summary>
        Public Property Q19IIIRata() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataColumn), Me.dt750_023.Q19IIIRataColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIIRataColumn), value, Me.dt750_023.Q19IIIRataColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIIRata(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataColumn), Me.dt750_023.Q19IIIRataColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q19IIIRataInt() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataIntColumn), Me.dt750_023.Q19IIIRataIntColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIIRataIntColumn), value, Me.dt750_023.Q19IIIRataIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIIRataInt(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataIntColumn), Me.dt750_023.Q19IIIRataIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q19IIIRataTot is read and written as a plain Decimal, with no cross-check against
        ''' Q19IIIRata or Q19IIIRataInt.
        ''' </summary>
        Public Property Q19IIIRataTot() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataTotColumn), Me.dt750_023.Q19IIIRataTotColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIIRataTotColumn), value, Me.dt750_023.Q19IIIRataTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIIRataTot(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataTotColumn), Me.dt750_023.Q19IIIRataTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q21c1's read-write property ends this declaration; its flagged overload opens the next
        ''' one.
        ''' </summary>
        Public Property Q21c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q21c1Column), Me.dt750_023.Q21c1Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q21c1Column), value, Me.dt750_023.Q21c1Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_023
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_023Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        ''' <summary>
        ''' From here the accessors call MyBase.GetFieldlong and MyBase.Item, which go straight to
        ''' the DataRowBase members and bypass any override this class declares. They also write
        ''' Long and Short as Int64 and Int16, which are the same types.
        ''' </summary>
        Public ReadOnly Property Q21c1(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c1Column), Me.dt750_023.Q21c1Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q21c2Domain)" domain="Q21c2Domain"></BRIDATOR>
        Public Property Q21c2() As Int64
            Get
                ' The BRIDATOR line above each property is XML documentation text only, so it has
                ' no effect at run time on how the value is read or stored.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c2Column), Me.dt750_023.Q21c2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                ' Set(value As Int64) names its parameter explicitly, with the same effect as the
                ' implicit value parameter of the bare Set blocks elsewhere.
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q21c2Column), value, Me.dt750_023.Q21c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q21c2(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c2Column), Me.dt750_023.Q21c2Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q21c3Domain)" domain="Q21c3Domain"></BRIDATOR>
        Public Property Q21c3() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c3Column), Me.dt750_023.Q21c3Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q21c3Column), value, Me.dt750_023.Q21c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q21c3(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c3Column), Me.dt750_023.Q21c3Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q21c4Domain)" domain="Q21c4Domain"></BRIDATOR>
        Public Property Q21c4() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c4Column), Me.dt750_023.Q21c4Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q21c4Column), value, Me.dt750_023.Q21c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q21c4(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c4Column), Me.dt750_023.Q21c4Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q21c5Domain)" domain="Q21c5Domain"></BRIDATOR>
        Public Property Q21c5() As Int64
            Get
                ' Q21c5 ends the Q21 group of five Long amounts.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c5Column), Me.dt750_023.Q21c5Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q21c5Column), value, Me.dt750_023.Q21c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q21c5(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c5Column), Me.dt750_023.Q21c5Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q22c1Domain)" domain="Q22c1Domain"></BRIDATOR>
        Public Property Q22c1() As Int64
            Get
                ' The Q22 amounts follow the Q21 pattern. Each property reads and writes only bridator
                ' own column, so changing one leaves the others untouched.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c1Column), Me.dt750_023.Q22c1Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q22c1Column), value, Me.dt750_023.Q22c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q22c1(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c1Column), Me.dt750_023.Q22c1Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q22c2Domain)" domain="Q22c2Domain"></BRIDATOR>
        Public Property Q22c2() As Int64
            Get
                ' Q22c2 and Q22c3 follow the Q22c1 pattern unchanged, and the group then continues
                ' with Q22c5.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c2Column), Me.dt750_023.Q22c2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q22c2Column), value, Me.dt750_023.Q22c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q22c2(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c2Column), Me.dt750_023.Q22c2Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q22c3Domain)" domain="Q22c3Domain"></BRIDATOR>
        Public Property Q22c3() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c3Column), Me.dt750_023.Q22c3Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q22c3Column), value, Me.dt750_023.Q22c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q22c3(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c3Column), Me.dt750_023.Q22c3Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q22c5Domain)" domain="Q22c5Domain"></BRIDATOR>
        Public Property Q22c5() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c5Column), Me.dt750_023.Q22c5Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q22c5Column), value, Me.dt750_023.Q22c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q22c5(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c5Column), Me.dt750_023.Q22c5Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q23Domain)" domain="Q23Domain"></BRIDATOR>
        Public Property Q23() As Int64
            Get
                ' Q23 is a single Long amount with no instalment columns, placed between the Q22
                ' group and Q24.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q23Column), Me.dt750_023.Q23Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q23Column), value, Me.dt750_023.Q23Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q23(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q23Column), Me.dt750_023.Q23Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24Domain)" domain="Q24Domain"></BRIDATOR>
        Public Property Q24() As Int64
            Get
                ' Q24 heads the last block with instalment groups. Like Q19, it has groups II and
                ' III of Decimal Rata, RataInt and RataTot cells.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q24Column), Me.dt750_023.Q24Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24Column), value, Me.dt750_023.Q24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q24Column), Me.dt750_023.Q24Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIRataDomain)" domain="Q24IIRataDomain"></BRIDATOR>
        Public Property Q24IIRata() As Decimal
            Get
                ' The Decimal accessors in this declaration call MyBase.GetFieldDec with the same
                ' arguments as the Me.GetFieldDec and unqualified calls elsewhere.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataColumn), Me.dt750_023.Q24IIRataColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIRataColumn), value, Me.dt750_023.Q24IIRataColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIRata(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataColumn), Me.dt750_023.Q24IIRataColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIRataIntDomain)" domain="Q24IIRataIntDomain"></BRIDATOR>
        Public Property Q24IIRataInt() As Decimal
            Get
                ' Q24IIRataInt has bridator own column and is stored separately from Q24IIRata. Setting
                ' one does not change the other.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataIntColumn), Me.dt750_023.Q24IIRataIntColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIRataIntColumn), value, Me.dt750_023.Q24IIRataIntColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIRataInt(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataIntColumn), Me.dt750_023.Q24IIRataIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIRataTotDomain)" domain="Q24IIRataTotDomain"></BRIDATOR>
        Public Property Q24IIRataTot() As Decimal
            Get
                ' Q24IIRataTot can be set to any Decimal, including one that differs from the sum
                ' of the other two Q24II cells; these accessors do not compare them.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataTotColumn), Me.dt750_023.Q24IIRataTotColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIRataTotColumn), value, Me.dt750_023.Q24IIRataTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIRataTot(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataTotColumn), Me.dt750_023.Q24IIRataTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIIRataDomain)" domain="Q24IIIRataDomain"></BRIDATOR>
        Public Property Q24IIIRata() As Decimal
            Get
                ' The Q24III rata group has the same three Decimal columns as the Q24II group,
                ' each read and written on bridator own.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataColumn), Me.dt750_023.Q24IIIRataColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIIRataColumn), value, Me.dt750_023.Q24IIIRataColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIIRata(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataColumn), Me.dt750_023.Q24IIIRataColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIIRataIntDomain)" domain="Q24IIIRataIntDomain"></BRIDATOR>
        Public Property Q24IIIRataInt() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataIntColumn), Me.dt750_023.Q24IIIRataIntColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIIRataIntColumn), value, Me.dt750_023.Q24IIIRataIntColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIIRataInt(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataIntColumn), Me.dt750_023.Q24IIIRataIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIIRataTotDomain)" domain="Q24IIIRataTotDomain"></BRIDATOR>
        Public Property Q24IIIRataTot() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataTotColumn), Me.dt750_023.Q24IIIRataTotColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIIRataTotColumn), value, Me.dt750_023.Q24IIIRataTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIIRataTot(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataTotColumn), Me.dt750_023.Q24IIIRataTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c1Domain)" domain="Q25c1Domain"></BRIDATOR>
        Public Property Q25c1() As Int64
            Get
                ' Q25c1 to Q25c6 are the last Long group before the NumMod_VIB counter.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c1Column), Me.dt750_023.Q25c1Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c1Column), value, Me.dt750_023.Q25c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c1(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c1Column), Me.dt750_023.Q25c1Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c2Domain)" domain="Q25c2Domain"></BRIDATOR>
        Public Property Q25c2() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c2Column), Me.dt750_023.Q25c2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c2Column), value, Me.dt750_023.Q25c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c2(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c2Column), Me.dt750_023.Q25c2Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c3Domain)" domain="Q25c3Domain"></BRIDATOR>
        Public Property Q25c3() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c3Column), Me.dt750_023.Q25c3Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c3Column), value, Me.dt750_023.Q25c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c3(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c3Column), Me.dt750_023.Q25c3Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c4Domain)" domain="Q25c4Domain"></BRIDATOR>
        Public Property Q25c4() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c4Column), Me.dt750_023.Q25c4Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c4Column), value, Me.dt750_023.Q25c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c4(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c4Column), Me.dt750_023.Q25c4Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c5Domain)" domain="Q25c5Domain"></BRIDATOR>
        Public Property Q25c5() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c5Column), Me.dt750_023.Q25c5Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c5Column), value, Me.dt750_023.Q25c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c5(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c5Column), Me.dt750_023.Q25c5Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c6Domain)" domain="Q25c6Domain"></BRIDATOR>
        Public Property Q25c6() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c6Column), Me.dt750_023.Q25c6Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c6Column), value, Me.dt750_023.Q25c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c6(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c6Column), Me.dt750_023.Q25c6Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!CONTATORE,NumMod_VIBDomain)" domain="NumMod_VIBDomain"></BRIDATOR>
        Public Property NumMod_VIB() As Int16
            Get
                ' NumMod_VIB is an Int16 read with MyBase.GetFieldShort and, like the other Short
                ' fields, has no bolNegative overload.
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_023.NumMod_VIBColumn), Me.dt750_023.NumMod_VIBColumn.ColumnName)
            End Get
            Set(value As Int16)
                ' Any Int16 is passed on to SetField, since this setter has no list of allowed
                ' values like the one in Calc_Q.
                MyBase.SetField(MyBase.Item(Me.dt750_023.NumMod_VIBColumn), value, Me.dt750_023.NumMod_VIBColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_023
    Inherits DataSetBase

    Partial Public Class _750_023Row
        Inherits DataRowBase

        ''' <summary>
        ''' This declaration goes back to unqualified calls with ByVal Value parameters.
        ''' GetFieldlong, GetFieldDec, GetFieldShort and SetField resolve to the members this class
        ''' inherits, the same ones the MyBase calls above reach unless this class declares its own.
        ''' </summary>
        Public Property TotImpVI_Ires() As Long
            Get
                Return GetFieldlong(Me(dt750_023.TotImpVI_IresColumn), dt750_023.TotImpVI_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.TotImpVI_IresColumn), Value, dt750_023.TotImpVI_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpVI_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.TotImpVI_IresColumn), dt750_023.TotImpVI_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotImpVI_Irap is a stored Long total alongside TotImpVI_Ires, and neither is derived
        ''' from other cells by these accessors.
        ''' </summary>
        Public Property TotImpVI_Irap() As Long
            Get
                Return GetFieldlong(Me(dt750_023.TotImpVI_IrapColumn), dt750_023.TotImpVI_IrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.TotImpVI_IrapColumn), Value, dt750_023.TotImpVI_IrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpVI_Irap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.TotImpVI_IrapColumn), dt750_023.TotImpVI_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Q28 group mixes Long amounts with Decimal rates, and each property uses the helper
        ''' matching its column type: GetFieldlong for Long, GetFieldDec for Decimal.
        ''' </summary>
        Public Property Q28MaggValRed() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28MaggValRedColumn), dt750_023.Q28MaggValRedColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28MaggValRedColumn), Value, dt750_023.Q28MaggValRedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28MaggValRed(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28MaggValRedColumn), dt750_023.Q28MaggValRedColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q28MaggValIrap() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28MaggValIrapColumn), dt750_023.Q28MaggValIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28MaggValIrapColumn), Value, dt750_023.Q28MaggValIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28MaggValIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28MaggValIrapColumn), dt750_023.Q28MaggValIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Rate and advance fields use Decimal and GetFieldDec instead of Long. A value such as 3.9
        ''' is stored and returned with bridator fraction, and moving it to Long would drop the decimal
        ''' part.
        ''' </summary>
        Public Property Q28AliqIrap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q28AliqIrapColumn), dt750_023.Q28AliqIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q28AliqIrapColumn), Value, dt750_023.Q28AliqIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28AliqIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q28AliqIrapColumn), dt750_023.Q28AliqIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q28ImpIrap is Long even though Q28AliqIrap beside it is Decimal. With Option Strict Off,
        ''' assigning a Decimal result to this property rounds it to a whole number with halves
        ''' going to the even neighbour, so 1250.5 is stored as 1250.
        ''' </summary>
        Public Property Q28ImpIrap() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28ImpIrapColumn), dt750_023.Q28ImpIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28ImpIrapColumn), Value, dt750_023.Q28ImpIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28ImpIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28ImpIrapColumn), dt750_023.Q28ImpIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q28AliqMaggIrap is the group's second Decimal rate and is read and written like
        ''' Q28AliqIrap.
        ''' </summary>
        Public Property Q28AliqMaggIrap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q28AliqMaggIrapColumn), dt750_023.Q28AliqMaggIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q28AliqMaggIrapColumn), Value, dt750_023.Q28AliqMaggIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28AliqMaggIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q28AliqMaggIrapColumn), dt750_023.Q28AliqMaggIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q28ImpMaggIrap() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28ImpMaggIrapColumn), dt750_023.Q28ImpMaggIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28ImpMaggIrapColumn), Value, dt750_023.Q28ImpMaggIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q28ImpMaggIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28ImpMaggIrapColumn), dt750_023.Q28ImpMaggIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q28Tot is stored in bridator own column and nothing in this class recomputes it from the
        ''' other Q28 fields. After changing any of them, it keeps bridator old value until it is set
        ''' again.
        ''' </summary>
        Public Property Q28Tot() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28TotColumn), dt750_023.Q28TotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q28TotColumn), Value, dt750_023.Q28TotColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A flagged read of Q28Tot works like every other flagged Long read, and it returns the
        ''' value last written through Q28Tot.
        ''' </summary>
        Public ReadOnly Property Q28Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q28TotColumn), dt750_023.Q28TotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Q49 group begins with Long amounts read through GetFieldlong. Each flagged overload
        ''' gives the caller control of the bolNegative argument.
        ''' </summary>
        Public Property Q49Redd() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ReddColumn), dt750_023.Q49ReddColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49ReddColumn), Value, dt750_023.Q49ReddColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49Redd(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ReddColumn), dt750_023.Q49ReddColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49Imposta() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpostaColumn), dt750_023.Q49ImpostaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49ImpostaColumn), Value, dt750_023.Q49ImpostaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpostaColumn), dt750_023.Q49ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q49EccPrec and Q49EccF24 are independent Long cells with the usual pair of accessors.
        ''' </summary>
        Public Property Q49EccPrec() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49EccPrecColumn), dt750_023.Q49EccPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49EccPrecColumn), Value, dt750_023.Q49EccPrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49EccPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49EccPrecColumn), dt750_023.Q49EccPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49EccF24() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49EccF24Column), dt750_023.Q49EccF24Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49EccF24Column), Value, dt750_023.Q49EccF24Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49EccF24(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49EccF24Column), dt750_023.Q49EccF24Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' These four fields are Decimal, while the Q49 fields around them are Long. A value like
        ''' 1250.75 keeps bridator fraction here. Copying it into Q49Acconto or Q49ImpDeb needs a
        ''' conversion to Long, which loses the fraction.
        ''' </summary>
        Public Property Q49IAccdovuto() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IAccdovutoColumn), dt750_023.Q49IAccdovutoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q49IAccdovutoColumn), Value, dt750_023.Q49IAccdovutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49IAccdovuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IAccdovutoColumn), dt750_023.Q49IAccdovutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49IAccver() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IAccverColumn), dt750_023.Q49IAccverColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q49IAccverColumn), Value, dt750_023.Q49IAccverColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49IAccver(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IAccverColumn), dt750_023.Q49IAccverColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49IIAccdovuto() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IIAccdovutoColumn), dt750_023.Q49IIAccdovutoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q49IIAccdovutoColumn), Value, dt750_023.Q49IIAccdovutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49IIAccdovuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IIAccdovutoColumn), dt750_023.Q49IIAccdovutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49IIAccver() As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IIAccverColumn), dt750_023.Q49IIAccverColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_023.Q49IIAccverColumn), Value, dt750_023.Q49IIAccverColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49IIAccver(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q49IIAccverColumn), dt750_023.Q49IIAccverColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q49Acconto is Long, unlike the four Decimal advance cells before it. Under Option Strict
        ''' Off, a Decimal such as 1251.5 assigned here is stored as 1252.
        ''' </summary>
        Public Property Q49Acconto() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49AccontoColumn), dt750_023.Q49AccontoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49AccontoColumn), Value, dt750_023.Q49AccontoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49Acconto(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49AccontoColumn), dt750_023.Q49AccontoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q49ImpDeb and Q49ImpCre are separate stored cells; setting one does not clear or adjust
        ''' the other.
        ''' </summary>
        Public Property Q49ImpDeb() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpDebColumn), dt750_023.Q49ImpDebColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49ImpDebColumn), Value, dt750_023.Q49ImpDebColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49ImpDeb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpDebColumn), dt750_023.Q49ImpDebColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q49ImpCre() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpCreColumn), dt750_023.Q49ImpCreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q49ImpCreColumn), Value, dt750_023.Q49ImpCreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q49ImpCre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q49ImpCreColumn), dt750_023.Q49ImpCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NumMod_XIX is a Short read with GetFieldShort, so it has only this read-write property
        ''' and no bolNegative overload.
        ''' </summary>
        Public Property NumMod_XIX() As Short
            Get
                Return GetFieldShort(Me(dt750_023.NumMod_XIXColumn), dt750_023.NumMod_XIXColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dt750_023.NumMod_XIXColumn), Value, dt750_023.NumMod_XIXColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Q69ImpCod1 has the same read-write and flagged read-only pair as the other Long amounts.
        ''' </summary>
        Public Property Q69ImpCod1() As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q69ImpCod1Column), dt750_023.Q69ImpCod1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_023.Q69ImpCod1Column), Value, dt750_023.Q69ImpCod1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flagged overload passes bolNegative straight to GetFieldlong, as every overload of
        ''' this kind in the file does.
        ''' </summary>
        Public ReadOnly Property Q69ImpCod1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q69ImpCod1Column), dt750_023.Q69ImpCod1Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
