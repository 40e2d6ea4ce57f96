' Describes one tabular record as a typed ADO.NET table and row. InitClass creates every column
' with a fixed .NET type and, for text, a maximum length, then makes ChiavePadre, ChiaveCustom,
' Sys_NumArc and Sys_Identity the table's primary key. The table exposes each DataColumn through a
' ...Column property, and the row class reaches its cells only through those properties, via a
' table reference cached in its constructor. Reads go to base-class helpers picked by type, and
' writes go to SetField. Because NewRowFromBuilder builds _750_085Row, every row the table creates
' can be cast to it, which Item, New_750_085Row and FindByKey rely on.
Option Explicit On
Option Strict Off
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data
Imports System.Data.SqlTypes

Partial Public Class ds750_085
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_085DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase

        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the schema in one pass, and the order of the Columns.Add calls fixes every
        ''' column's ordinal. Inserting, removing or moving a block here therefore shifts the index
        ''' of all later columns and breaks any code that reads rows by position. String columns get
        ''' a MaxLength that the table enforces on assignment, while Short (Int16), Long (Int64),
        ''' Integer and Decimal columns are limited only by their type. The key constraint comes
        ''' last, once all four of its columns have been added.
        ''' </summary>
        Private Sub InitClass()
            ' FLAG holds at most one character, as do FlagEdit, the three V16 columns and every
            ' ..._Mod column. Assigning a two-character string such as "AB" to any of them raises
            ' an error from the table instead of being truncated.
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            ' DatVar is plain text of at most 6 characters, not a DateTime. Nothing here checks
            ' bridator content beyond length, and OraVar below follows the same rule with 4 characters.
            dcDatVar = New System.Data.DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New System.Data.DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            ' ChiavePadre (4 characters) and ChiaveCustom (3) are tagged with an extended property
            ' "PK" = True, which the table itself ignores and only code reading ExtendedProperties
            ' can use. The real key set by the constraint at the end also includes Sys_NumArc and
            ' Sys_Identity, which carry no such tag.
            dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            ' Calcolo is an Int16 column with no range of its own. The limit to 0 and 1 exists
            ' only in the typed Calcolo setter, so a value written through the untyped row indexer
            ' or loaded straight into the table bypasses it.
            dcCalcolo = New System.Data.DataColumn("Calcolo", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcolo)
            ' V10_Utilizzo, V13_TipoOp and V17_Partec are Int16 columns whose typed setters accept
            ' only 0, 1 or 2, while the column itself stores any Short.
            dcV10_Utilizzo = New System.Data.DataColumn("V10_Utilizzo", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV10_Utilizzo)
            ' The V10/V12, V26/V27 and V54/V55 groups repeat one shape: an 11-character CodFis, a
            ' 60-character Denom, a 6-character Codif, a 50-character Descr, a 1-character Mod and
            ' a 4-character Anno. V27 and V55 add an 8-character Data, but V12 does not. A length
            ' changed in one group is not carried to the others.
            dcV10_CodFis = New System.Data.DataColumn("V10_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV10_CodFis.MaxLength = 11
            MyBase.Columns.Add(dcV10_CodFis)
            dcV10_Denom = New System.Data.DataColumn("V10_Denom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV10_Denom.MaxLength = 60
            MyBase.Columns.Add(dcV10_Denom)
            dcV12_Codif = New System.Data.DataColumn("V12_Codif", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV12_Codif.MaxLength = 6
            MyBase.Columns.Add(dcV12_Codif)
            dcV12_Descr = New System.Data.DataColumn("V12_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV12_Descr.MaxLength = 50
            MyBase.Columns.Add(dcV12_Descr)
            dcV12_Mod = New System.Data.DataColumn("V12_Mod", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV12_Mod.MaxLength = 1
            MyBase.Columns.Add(dcV12_Mod)
            dcV12_Anno = New System.Data.DataColumn("V12_Anno", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV12_Anno.MaxLength = 4
            MyBase.Columns.Add(dcV12_Anno)
            ' V13_TipoOp is checked against 0, 1 and 2 by its setter, while V13_NumSogg, also
            ' Int16, is written without any check.
            dcV13_TipoOp = New System.Data.DataColumn("V13_TipoOp", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV13_TipoOp)
            dcV13_NumSogg = New System.Data.DataColumn("V13_NumSogg", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV13_NumSogg)
            ' V13_Data, like V27_Data and V55_Data, is an 8-character string rather than a
            ' DateTime. The table neither parses nor compares it as a date: any eight characters
            ' fit, and a ninth is rejected by MaxLength.
            dcV13_Data = New System.Data.DataColumn("V13_Data", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV13_Data.MaxLength = 8
            MyBase.Columns.Add(dcV13_Data)
            ' V14 and V15 are Decimal. Their row properties read through GetFieldDec, and each
            ' also has a read-only overload taking a bolNegative flag, which is passed straight to
            ' that helper.
            dcV14 = New System.Data.DataColumn("V14", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV14)
            dcV15 = New System.Data.DataColumn("V15", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV15)
            ' The three V16 columns are single characters, with no check on which character is
            ' stored.
            dcV16_c1 = New System.Data.DataColumn("V16_c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV16_c1.MaxLength = 1
            MyBase.Columns.Add(dcV16_c1)
            dcV16_c2 = New System.Data.DataColumn("V16_c2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV16_c2.MaxLength = 1
            MyBase.Columns.Add(dcV16_c2)
            dcV16_c3 = New System.Data.DataColumn("V16_c3", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV16_c3.MaxLength = 1
            MyBase.Columns.Add(dcV16_c3)
            ' V17_Partec follows the same 0, 1 or 2 rule in its setter as V10_Utilizzo.
            dcV17_Partec = New System.Data.DataColumn("V17_Partec", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV17_Partec)
            ' V18_c1 to c3 are 8-character strings, and the V19_c1 to c3 columns that follow are
            ' Int64. Each V18 text column lines up by suffix with a V19 number, but nothing links
            ' them in the schema.
            dcV18_c1 = New System.Data.DataColumn("V18_c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV18_c1.MaxLength = 8
            MyBase.Columns.Add(dcV18_c1)
            dcV18_c2 = New System.Data.DataColumn("V18_c2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV18_c2.MaxLength = 8
            MyBase.Columns.Add(dcV18_c2)
            dcV18_c3 = New System.Data.DataColumn("V18_c3", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV18_c3.MaxLength = 8
            MyBase.Columns.Add(dcV18_c3)
            dcV19_c1 = New System.Data.DataColumn("V19_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV19_c1)
            dcV19_c2 = New System.Data.DataColumn("V19_c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV19_c2)
            dcV19_c3 = New System.Data.DataColumn("V19_c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV19_c3)
            dcV20 = New System.Data.DataColumn("V20", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV20)
            dcV21 = New System.Data.DataColumn("V21", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV21)
            ' V23, V24 and V25 each have a c1 and a c2 column, both Int64.
            dcV23c1 = New System.Data.DataColumn("V23c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV23c1)
            dcV23c2 = New System.Data.DataColumn("V23c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV23c2)
            dcV24c1 = New System.Data.DataColumn("V24c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV24c1)
            dcV24c2 = New System.Data.DataColumn("V24c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV24c2)
            dcV25c1 = New System.Data.DataColumn("V25c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV25c1)
            dcV25c2 = New System.Data.DataColumn("V25c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV25c2)
            ' V26_CodFis and V26_Denom begin the second copy of the code, name and description
            ' group first laid out at V10.
            dcV26_CodFis = New System.Data.DataColumn("V26_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV26_CodFis.MaxLength = 11
            MyBase.Columns.Add(dcV26_CodFis)
            dcV26_Denom = New System.Data.DataColumn("V26_Denom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV26_Denom.MaxLength = 60
            MyBase.Columns.Add(dcV26_Denom)
            dcV27_Codif = New System.Data.DataColumn("V27_Codif", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV27_Codif.MaxLength = 6
            MyBase.Columns.Add(dcV27_Codif)
            dcV27_Descr = New System.Data.DataColumn("V27_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV27_Descr.MaxLength = 50
            MyBase.Columns.Add(dcV27_Descr)
            dcV27_Mod = New System.Data.DataColumn("V27_Mod", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV27_Mod.MaxLength = 1
            MyBase.Columns.Add(dcV27_Mod)
            dcV27_Anno = New System.Data.DataColumn("V27_Anno", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV27_Anno.MaxLength = 4
            MyBase.Columns.Add(dcV27_Anno)
            dcV27_Data = New System.Data.DataColumn("V27_Data", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV27_Data.MaxLength = 8
            MyBase.Columns.Add(dcV27_Data)
            ' V28 is Decimal, like V14 and V15, unlike the Int64 columns around it.
            dcV28 = New System.Data.DataColumn("V28", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV28)
            ' Suffixes are not contiguous: V29 has only c2 (Int16) and c3 (Int64), and V30 only
            ' c3, so names such as V29c1 or V30c1 do not exist. Looking them up by name fails:
            ' Columns("V29c1") returns Nothing, and row("V29c1") raises an ArgumentException.
            dcV29c2 = New System.Data.DataColumn("V29c2", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV29c2)
            dcV29c3 = New System.Data.DataColumn("V29c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV29c3)
            dcV30c3 = New System.Data.DataColumn("V30c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV30c3)
            ' V31 to V34 each form a triple: a 24-character text c1, an Int16 c2 and an Int64 c3.
            dcV31c1 = New System.Data.DataColumn("V31c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV31c1.MaxLength = 24
            MyBase.Columns.Add(dcV31c1)
            dcV31c2 = New System.Data.DataColumn("V31c2", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV31c2)
            dcV31c3 = New System.Data.DataColumn("V31c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV31c3)
            dcV32c1 = New System.Data.DataColumn("V32c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV32c1.MaxLength = 24
            MyBase.Columns.Add(dcV32c1)
            dcV32c2 = New System.Data.DataColumn("V32c2", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV32c2)
            dcV32c3 = New System.Data.DataColumn("V32c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV32c3)
            dcV33c1 = New System.Data.DataColumn("V33c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV33c1.MaxLength = 24
            MyBase.Columns.Add(dcV33c1)
            dcV33c2 = New System.Data.DataColumn("V33c2", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV33c2)
            dcV33c3 = New System.Data.DataColumn("V33c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV33c3)
            dcV34c1 = New System.Data.DataColumn("V34c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV34c1.MaxLength = 24
            MyBase.Columns.Add(dcV34c1)
            dcV34c2 = New System.Data.DataColumn("V34c2", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV34c2)
            dcV34c3 = New System.Data.DataColumn("V34c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV34c3)
            ' V35 has only c2 and c3, both Int64, so there is no V35c1 text column to pair them
            ' with.
            dcV35c2 = New System.Data.DataColumn("V35c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV35c2)
            dcV35c3 = New System.Data.DataColumn("V35c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV35c3)
            ' V36 to V39 reuse the triple layout of V31 to V34, but their c2 is Int64, not Int16.
            ' A value above 32767 fits V36c2 but not V31c2, so code copying between the two sets
            ' must allow for the wider type.
            dcV36c1 = New System.Data.DataColumn("V36c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV36c1.MaxLength = 24
            MyBase.Columns.Add(dcV36c1)
            dcV36c2 = New System.Data.DataColumn("V36c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV36c2)
            dcV36c3 = New System.Data.DataColumn("V36c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV36c3)
            dcV37c1 = New System.Data.DataColumn("V37c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV37c1.MaxLength = 24
            MyBase.Columns.Add(dcV37c1)
            dcV37c2 = New System.Data.DataColumn("V37c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV37c2)
            dcV37c3 = New System.Data.DataColumn("V37c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV37c3)
            dcV38c1 = New System.Data.DataColumn("V38c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV38c1.MaxLength = 24
            MyBase.Columns.Add(dcV38c1)
            dcV38c2 = New System.Data.DataColumn("V38c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV38c2)
            dcV38c3 = New System.Data.DataColumn("V38c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV38c3)
            dcV39c1 = New System.Data.DataColumn("V39c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV39c1.MaxLength = 24
            MyBase.Columns.Add(dcV39c1)
            dcV39c2 = New System.Data.DataColumn("V39c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV39c2)
            dcV39c3 = New System.Data.DataColumn("V39c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV39c3)
            ' V40 to V45 are single Int64 columns with no c suffix.
            dcV40 = New System.Data.DataColumn("V40", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV40)
            dcV41 = New System.Data.DataColumn("V41", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV41)
            dcV42 = New System.Data.DataColumn("V42", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV42)
            dcV43 = New System.Data.DataColumn("V43", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV43)
            dcV44 = New System.Data.DataColumn("V44", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV44)
            dcV45 = New System.Data.DataColumn("V45", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV45)
            ' V46 and V47 pair a Decimal c1 with an Int64 c2, whereas V48 to V50 are Int64 on both
            ' sides.
            dcV46c1 = New System.Data.DataColumn("V46c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV46c1)
            dcV46c2 = New System.Data.DataColumn("V46c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV46c2)
            dcV47c1 = New System.Data.DataColumn("V47c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV47c1)
            dcV47c2 = New System.Data.DataColumn("V47c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV47c2)
            dcV48c1 = New System.Data.DataColumn("V48c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV48c1)
            dcV48c2 = New System.Data.DataColumn("V48c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV48c2)
            dcV49c1 = New System.Data.DataColumn("V49c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV49c1)
            dcV49c2 = New System.Data.DataColumn("V49c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV49c2)
            dcV50c1 = New System.Data.DataColumn("V50c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV50c1)
            dcV50c2 = New System.Data.DataColumn("V50c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV50c2)
            ' V51 holds twelve columns in two sets, c1 to c6 and c1_2 to c6_2. Odd suffixes (c1,
            ' c3, c5) are 8-character strings and even ones (c2, c4, c6) are Int64, so V51c3 is
            ' text and V51c4 is a number. The row class gives only the numeric ones a bolNegative
            ' overload.
            dcV51c1 = New System.Data.DataColumn("V51c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV51c1.MaxLength = 8
            MyBase.Columns.Add(dcV51c1)
            dcV51c2 = New System.Data.DataColumn("V51c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV51c2)
            dcV51c3 = New System.Data.DataColumn("V51c3", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV51c3.MaxLength = 8
            MyBase.Columns.Add(dcV51c3)
            dcV51c4 = New System.Data.DataColumn("V51c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV51c4)
            dcV51c5 = New System.Data.DataColumn("V51c5", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV51c5.MaxLength = 8
            MyBase.Columns.Add(dcV51c5)
            dcV51c6 = New System.Data.DataColumn("V51c6", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV51c6)
            dcV51c1_2 = New System.Data.DataColumn("V51c1_2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV51c1_2.MaxLength = 8
            MyBase.Columns.Add(dcV51c1_2)
            dcV51c2_2 = New System.Data.DataColumn("V51c2_2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV51c2_2)
            dcV51c3_2 = New System.Data.DataColumn("V51c3_2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV51c3_2.MaxLength = 8
            MyBase.Columns.Add(dcV51c3_2)
            dcV51c4_2 = New System.Data.DataColumn("V51c4_2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV51c4_2)
            dcV51c5_2 = New System.Data.DataColumn("V51c5_2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV51c5_2.MaxLength = 8
            MyBase.Columns.Add(dcV51c5_2)
            dcV51c6_2 = New System.Data.DataColumn("V51c6_2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV51c6_2)
            ' V52 repeats the V51 layout exactly: twelve columns, text on odd suffixes and Int64
            ' on even ones, in a plain set and a _2 set.
            dcV52c1 = New System.Data.DataColumn("V52c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV52c1.MaxLength = 8
            MyBase.Columns.Add(dcV52c1)
            dcV52c2 = New System.Data.DataColumn("V52c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV52c2)
            dcV52c3 = New System.Data.DataColumn("V52c3", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV52c3.MaxLength = 8
            MyBase.Columns.Add(dcV52c3)
            dcV52c4 = New System.Data.DataColumn("V52c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV52c4)
            dcV52c5 = New System.Data.DataColumn("V52c5", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV52c5.MaxLength = 8
            MyBase.Columns.Add(dcV52c5)
            dcV52c6 = New System.Data.DataColumn("V52c6", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV52c6)
            dcV52c1_2 = New System.Data.DataColumn("V52c1_2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV52c1_2.MaxLength = 8
            MyBase.Columns.Add(dcV52c1_2)
            dcV52c2_2 = New System.Data.DataColumn("V52c2_2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV52c2_2)
            dcV52c3_2 = New System.Data.DataColumn("V52c3_2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV52c3_2.MaxLength = 8
            MyBase.Columns.Add(dcV52c3_2)
            dcV52c4_2 = New System.Data.DataColumn("V52c4_2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV52c4_2)
            dcV52c5_2 = New System.Data.DataColumn("V52c5_2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV52c5_2.MaxLength = 8
            MyBase.Columns.Add(dcV52c5_2)
            dcV52c6_2 = New System.Data.DataColumn("V52c6_2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV52c6_2)
            ' V53c1 and V53c2 are Int64 and sit between the V52 block and the third code/name
            ' group.
            dcV53c1 = New System.Data.DataColumn("V53c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV53c1)
            dcV53c2 = New System.Data.DataColumn("V53c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV53c2)
            ' V54 and V55 are the third copy of the CodFis/Denom/Codif/Descr/Mod/Anno/Data group,
            ' with the same lengths as V26 and V27.
            dcV54_CodFis = New System.Data.DataColumn("V54_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV54_CodFis.MaxLength = 11
            MyBase.Columns.Add(dcV54_CodFis)
            dcV54_Denom = New System.Data.DataColumn("V54_Denom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV54_Denom.MaxLength = 60
            MyBase.Columns.Add(dcV54_Denom)
            dcV55_Codif = New System.Data.DataColumn("V55_Codif", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV55_Codif.MaxLength = 6
            MyBase.Columns.Add(dcV55_Codif)
            dcV55_Descr = New System.Data.DataColumn("V55_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV55_Descr.MaxLength = 50
            MyBase.Columns.Add(dcV55_Descr)
            dcV55_Mod = New System.Data.DataColumn("V55_Mod", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV55_Mod.MaxLength = 1
            MyBase.Columns.Add(dcV55_Mod)
            dcV55_Anno = New System.Data.DataColumn("V55_Anno", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV55_Anno.MaxLength = 4
            MyBase.Columns.Add(dcV55_Anno)
            dcV55_Data = New System.Data.DataColumn("V55_Data", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV55_Data.MaxLength = 8
            MyBase.Columns.Add(dcV55_Data)
            dcV56 = New System.Data.DataColumn("V56", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV56)
            ' Provenienza is Int16, and its setter admits only 0 or 1. ProCodFis reuses the
            ' 11-character length of the CodFis columns, and ProStato is an unchecked Int16.
            dcProvenienza = New System.Data.DataColumn("Provenienza", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvenienza)
            dcProCodFis = New System.Data.DataColumn("ProCodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcProCodFis.MaxLength = 11
            MyBase.Columns.Add(dcProCodFis)
            dcProStato = New System.Data.DataColumn("ProStato", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProStato)
            ' V22 is added here, after ProStato, not between V21 and V23. Bridator ordinal is therefore
            ' near the end of the table, and code that reads columns by index must use this
            ' position.
            dcV22 = New System.Data.DataColumn("V22", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV22)
            ' Sys_NumArc is a 3-character string and the third part of the key. It becomes
            ' non-nullable once the constraint below sets the primary key, so a row added without
            ' it is rejected.
            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' Sys_Identity is an Int32 numbered by the table itself: with seed 1 and step 1, rows
            ' created in a new table get 1, 2, 3 in turn. It is the last key column, which keeps
            ' rows that share ChiavePadre, ChiaveCustom and Sys_NumArc distinct.
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Sys_NumDic is a required Int32 with no default and no auto-increment. Every row must
            ' have it set before Add_750_085Row; otherwise the table refuses the row with a
            ' NoNullAllowedException.
            dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' Passing True makes this constraint the table's primary key. That forbids nulls in
            ' all four columns and forbids a second row with the same four values: two rows with
            ' "A", "B", "001" and 7 would raise a ConstraintException. It is also what lets
            ' Rows.Find in FindByKey work, with the values given in this column order.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_085", New System.Data.DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))

        End Sub

        ''' <summary>
        ''' The ...Column properties return the DataColumn objects stored by InitClass. The row
        ''' accessors call them on every read and write, so none may be renamed or made to return
        ''' another column without changing the matching row property.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property CalcoloColumn() As System.Data.DataColumn
            Get
                Return dcCalcolo
            End Get
        End Property

        Public ReadOnly Property V10_UtilizzoColumn() As System.Data.DataColumn
            Get
                Return dcV10_Utilizzo
            End Get
        End Property

        Public ReadOnly Property V10_CodFisColumn() As System.Data.DataColumn
            Get
                Return dcV10_CodFis
            End Get
        End Property

        Public ReadOnly Property V10_DenomColumn() As System.Data.DataColumn
            Get
                Return dcV10_Denom
            End Get
        End Property

        Public ReadOnly Property V12_CodifColumn() As System.Data.DataColumn
            Get
                Return dcV12_Codif
            End Get
        End Property

        Public ReadOnly Property V12_DescrColumn() As System.Data.DataColumn
            Get
                Return dcV12_Descr
            End Get
        End Property

        Public ReadOnly Property V12_ModColumn() As System.Data.DataColumn
            Get
                Return dcV12_Mod
            End Get
        End Property

        Public ReadOnly Property V12_AnnoColumn() As System.Data.DataColumn
            Get
                Return dcV12_Anno
            End Get
        End Property

        Public ReadOnly Property V13_TipoOpColumn() As System.Data.DataColumn
            Get
                Return dcV13_TipoOp
            End Get
        End Property

        Public ReadOnly Property V13_NumSoggColumn() As System.Data.DataColumn
            Get
                Return dcV13_NumSogg
            End Get
        End Property

        Public ReadOnly Property V13_DataColumn() As System.Data.DataColumn
            Get
                Return dcV13_Data
            End Get
        End Property

        Public ReadOnly Property V14Column() As System.Data.DataColumn
            Get
                Return dcV14
            End Get
        End Property

        Public ReadOnly Property V15Column() As System.Data.DataColumn
            Get
                Return dcV15
            End Get
        End Property

        Public ReadOnly Property V16_c1Column() As System.Data.DataColumn
            Get
                Return dcV16_c1
            End Get
        End Property

        Public ReadOnly Property V16_c2Column() As System.Data.DataColumn
            Get
                Return dcV16_c2
            End Get
        End Property

        Public ReadOnly Property V16_c3Column() As System.Data.DataColumn
            Get
                Return dcV16_c3
            End Get
        End Property

        Public ReadOnly Property V17_PartecColumn() As System.Data.DataColumn
            Get
                Return dcV17_Partec
            End Get
        End Property

        Public ReadOnly Property V18_c1Column() As System.Data.DataColumn
            Get
                Return dcV18_c1
            End Get
        End Property

        Public ReadOnly Property V18_c2Column() As System.Data.DataColumn
            Get
                Return dcV18_c2
            End Get
        End Property

        Public ReadOnly Property V18_c3Column() As System.Data.DataColumn
            Get
                Return dcV18_c3
            End Get
        End Property

        Public ReadOnly Property V19_c1Column() As System.Data.DataColumn
            Get
                Return dcV19_c1
            End Get
        End Property

        Public ReadOnly Property V19_c2Column() As System.Data.DataColumn
            Get
                Return dcV19_c2
            End Get
        End Property

        Public ReadOnly Property V19_c3Column() As System.Data.DataColumn
            Get
                Return dcV19_c3
            End Get
        End Property

        Public ReadOnly Property V20Column() As System.Data.DataColumn
            Get
                Return dcV20
            End Get
        End Property

        Public ReadOnly Property V21Column() As System.Data.DataColumn
            Get
                Return dcV21
            End Get
        End Property

        Public ReadOnly Property V23c1Column() As System.Data.DataColumn
            Get
                Return dcV23c1
            End Get
        End Property

        Public ReadOnly Property V23c2Column() As System.Data.DataColumn
            Get
                Return dcV23c2
            End Get
        End Property

        Public ReadOnly Property V24c1Column() As System.Data.DataColumn
            Get
                Return dcV24c1
            End Get
        End Property

        Public ReadOnly Property V24c2Column() As System.Data.DataColumn
            Get
                Return dcV24c2
            End Get
        End Property

        Public ReadOnly Property V25c1Column() As System.Data.DataColumn
            Get
                Return dcV25c1
            End Get
        End Property

        Public ReadOnly Property V25c2Column() As System.Data.DataColumn
            Get
                Return dcV25c2
            End Get
        End Property

        Public ReadOnly Property V26_CodFisColumn() As System.Data.DataColumn
            Get
                Return dcV26_CodFis
            End Get
        End Property

        Public ReadOnly Property V26_DenomColumn() As System.Data.DataColumn
            Get
                Return dcV26_Denom
            End Get
        End Property

        Public ReadOnly Property V27_CodifColumn() As System.Data.DataColumn
            Get
                Return dcV27_Codif
            End Get
        End Property

        Public ReadOnly Property V27_DescrColumn() As System.Data.DataColumn
            Get
                Return dcV27_Descr
            End Get
        End Property

        Public ReadOnly Property V27_ModColumn() As System.Data.DataColumn
            Get
                Return dcV27_Mod
            End Get
        End Property

        Public ReadOnly Property V27_AnnoColumn() As System.Data.DataColumn
            Get
                Return dcV27_Anno
            End Get
        End Property

        Public ReadOnly Property V27_DataColumn() As System.Data.DataColumn
            Get
                Return dcV27_Data
            End Get
        End Property

        Public ReadOnly Property V28Column() As System.Data.DataColumn
            Get
                Return dcV28
            End Get
        End Property

        Public ReadOnly Property V29c2Column() As System.Data.DataColumn
            Get
                Return dcV29c2
            End Get
        End Property

        Public ReadOnly Property V29c3Column() As System.Data.DataColumn
            Get
                Return dcV29c3
            End Get
        End Property

        Public ReadOnly Property V30c3Column() As System.Data.DataColumn
            Get
                Return dcV30c3
            End Get
        End Property

        Public ReadOnly Property V31c1Column() As System.Data.DataColumn
            Get
                Return dcV31c1
            End Get
        End Property

        Public ReadOnly Property V31c2Column() As System.Data.DataColumn
            Get
                Return dcV31c2
            End Get
        End Property

        Public ReadOnly Property V31c3Column() As System.Data.DataColumn
            Get
                Return dcV31c3
            End Get
        End Property

        Public ReadOnly Property V32c1Column() As System.Data.DataColumn
            Get
                Return dcV32c1
            End Get
        End Property

        Public ReadOnly Property V32c2Column() As System.Data.DataColumn
            Get
                Return dcV32c2
            End Get
        End Property

        Public ReadOnly Property V32c3Column() As System.Data.DataColumn
            Get
                Return dcV32c3
            End Get
        End Property

        Public ReadOnly Property V33c1Column() As System.Data.DataColumn
            Get
                Return dcV33c1
            End Get
        End Property

        Public ReadOnly Property V33c2Column() As System.Data.DataColumn
            Get
                Return dcV33c2
            End Get
        End Property

        Public ReadOnly Property V33c3Column() As System.Data.DataColumn
            Get
                Return dcV33c3
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_085
    Inherits DataSetBase

    Partial Public Class _750_085DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        '------------------------------------------------------------------------------
        '   COLONNE STATICHE
        '------------------------------------------------------------------------------
        Public ReadOnly Property V34c1Column() As DataColumn
            Get
                Return dcV34c1
            End Get
        End Property

        Public ReadOnly Property V34c2Column() As DataColumn
            Get
                Return dcV34c2
            End Get
        End Property

        Public ReadOnly Property V34c3Column() As DataColumn
            Get
                Return dcV34c3
            End Get
        End Property

        Public ReadOnly Property V35c2Column() As DataColumn
            Get
                Return dcV35c2
            End Get
        End Property

        Public ReadOnly Property V35c3Column() As DataColumn
            Get
                Return dcV35c3
            End Get
        End Property

        Public ReadOnly Property V36c1Column() As DataColumn
            Get
                Return dcV36c1
            End Get
        End Property

        Public ReadOnly Property V36c2Column() As DataColumn
            Get
                Return dcV36c2
            End Get
        End Property

        Public ReadOnly Property V36c3Column() As DataColumn
            Get
                Return dcV36c3
            End Get
        End Property

        Public ReadOnly Property V37c1Column() As DataColumn
            Get
                Return dcV37c1
            End Get
        End Property

        Public ReadOnly Property V37c2Column() As DataColumn
            Get
                Return dcV37c2
            End Get
        End Property

        Public ReadOnly Property V37c3Column() As DataColumn
            Get
                Return dcV37c3
            End Get
        End Property

        Public ReadOnly Property V38c1Column() As DataColumn
            Get
                Return dcV38c1
            End Get
        End Property

        Public ReadOnly Property V38c2Column() As DataColumn
            Get
                Return dcV38c2
            End Get
        End Property

        Public ReadOnly Property V38c3Column() As DataColumn
            Get
                Return dcV38c3
            End Get
        End Property

        Public ReadOnly Property V39c1Column() As DataColumn
            Get
                Return dcV39c1
            End Get
        End Property

        Public ReadOnly Property V39c2Column() As DataColumn
            Get
                Return dcV39c2
            End Get
        End Property

        Public ReadOnly Property V39c3Column() As DataColumn
            Get
                Return dcV39c3
            End Get
        End Property

        Public ReadOnly Property V40Column() As DataColumn
            Get
                Return dcV40
            End Get
        End Property

        Public ReadOnly Property V41Column() As DataColumn
            Get
                Return dcV41
            End Get
        End Property

        Public ReadOnly Property V42Column() As DataColumn
            Get
                Return dcV42
            End Get
        End Property


        Public ReadOnly Property V43Column() As DataColumn
            Get
                Return dcV43
            End Get
        End Property


        Public ReadOnly Property V44Column() As DataColumn
            Get
                Return dcV44
            End Get
        End Property

        Public ReadOnly Property V45Column() As DataColumn
            Get
                Return dcV45
            End Get
        End Property


        Public ReadOnly Property V46c1Column() As DataColumn
            Get
                Return dcV46c1
            End Get
        End Property

        Public ReadOnly Property V46c2Column() As DataColumn
            Get
                Return dcV46c2
            End Get
        End Property

        Public ReadOnly Property V47c1Column() As DataColumn
            Get
                Return dcV47c1
            End Get
        End Property

        Public ReadOnly Property V47c2Column() As DataColumn
            Get
                Return dcV47c2
            End Get
        End Property

        Public ReadOnly Property V48c1Column() As DataColumn
            Get
                Return dcV48c1
            End Get
        End Property

        Public ReadOnly Property V48c2Column() As DataColumn
            Get
                Return dcV48c2
            End Get
        End Property

        Public ReadOnly Property V49c1Column() As DataColumn
            Get
                Return dcV49c1
            End Get
        End Property

        Public ReadOnly Property V49c2Column() As DataColumn
            Get
                Return dcV49c2
            End Get
        End Property

        Public ReadOnly Property V50c1Column() As DataColumn
            Get
                Return dcV50c1
            End Get
        End Property

        Public ReadOnly Property V50c2Column() As DataColumn
            Get
                Return dcV50c2
            End Get
        End Property

        Public ReadOnly Property V51c1Column() As DataColumn
            Get
                Return dcV51c1
            End Get
        End Property

        Public ReadOnly Property V51c2Column() As DataColumn
            Get
                Return dcV51c2
            End Get
        End Property

        Public ReadOnly Property V51c3Column() As DataColumn
            Get
                Return dcV51c3
            End Get
        End Property

        Public ReadOnly Property V51c4Column() As DataColumn
            Get
                Return dcV51c4
            End Get
        End Property

        Public ReadOnly Property V51c5Column() As DataColumn
            Get
                Return dcV51c5
            End Get
        End Property

        Public ReadOnly Property V51c6Column() As DataColumn
            Get
                Return dcV51c6
            End Get
        End Property

        Public ReadOnly Property V51c1_2Column() As DataColumn
            Get
                Return dcV51c1_2
            End Get
        End Property


        Public ReadOnly Property V51c2_2Column() As DataColumn
            Get
                Return dcV51c2_2
            End Get
        End Property


        Public ReadOnly Property V51c3_2Column() As DataColumn
            Get
                Return dcV51c3_2
            End Get
        End Property


        Public ReadOnly Property V51c4_2Column() As DataColumn
            Get
                Return dcV51c4_2
            End Get
        End Property


        Public ReadOnly Property V51c5_2Column() As DataColumn
            Get
                Return dcV51c5_2
            End Get
        End Property


        Public ReadOnly Property V51c6_2Column() As DataColumn
            Get
                Return dcV51c6_2
            End Get
        End Property

        Public ReadOnly Property V52c1Column() As DataColumn
            Get
                Return dcV52c1
            End Get
        End Property

        Public ReadOnly Property V52c2Column() As DataColumn
            Get
                Return dcV52c2
            End Get
        End Property

        Public ReadOnly Property V52c3Column() As DataColumn
            Get
                Return dcV52c3
            End Get
        End Property

        Public ReadOnly Property V52c4Column() As DataColumn
            Get
                Return dcV52c4
            End Get
        End Property

        Public ReadOnly Property V52c5Column() As DataColumn
            Get
                Return dcV52c5
            End Get
        End Property

        Public ReadOnly Property V52c6Column() As DataColumn
            Get
                Return dcV52c6
            End Get
        End Property

        Public ReadOnly Property V52c1_2Column() As DataColumn
            Get
                Return dcV52c1_2
            End Get
        End Property


        Public ReadOnly Property V52c2_2Column() As DataColumn
            Get
                Return dcV52c2_2
            End Get
        End Property


        Public ReadOnly Property V52c3_2Column() As DataColumn
            Get
                Return dcV52c3_2
            End Get
        End Property


        Public ReadOnly Property V52c4_2Column() As DataColumn
            Get
                Return dcV52c4_2
            End Get
        End Property


        Public ReadOnly Property V52c5_2Column() As DataColumn
            Get
                Return dcV52c5_2
            End Get
        End Property


        Public ReadOnly Property V52c6_2Column() As DataColumn
            Get
                Return dcV52c6_2
            End Get
        End Property

        Public ReadOnly Property V53c1Column() As DataColumn
            Get
                Return dcV53c1
            End Get
        End Property

        Public ReadOnly Property V53c2Column() As DataColumn
            Get
                Return dcV53c2
            End Get
        End Property


        Public ReadOnly Property V54_CodFisColumn() As DataColumn
            Get
                Return dcV54_CodFis
            End Get
        End Property


        Public ReadOnly Property V54_DenomColumn() As DataColumn
            Get
                Return dcV54_Denom
            End Get
        End Property


        Public ReadOnly Property V55_CodifColumn() As DataColumn
            Get
                Return dcV55_Codif
            End Get
        End Property


        Public ReadOnly Property V55_DescrColumn() As DataColumn
            Get
                Return dcV55_Descr
            End Get
        End Property


        Public ReadOnly Property V55_ModColumn() As DataColumn
            Get
                Return dcV55_Mod
            End Get
        End Property


        Public ReadOnly Property V55_AnnoColumn() As DataColumn
            Get
                Return dcV55_Anno
            End Get
        End Property


        Public ReadOnly Property V55_DataColumn() As DataColumn
            Get
                Return dcV55_Data
            End Get
        End Property

        Public ReadOnly Property V56Column() As DataColumn

            Get
                Return dcV56

            End Get

        End Property

        Public ReadOnly Property ProvenienzaColumn() As DataColumn
            Get
                Return dcProvenienza
            End Get
        End Property

        Public ReadOnly Property ProCodFisColumn() As DataColumn
            Get
                Return dcProCodFis
            End Get
        End Property


        Public ReadOnly Property ProStatoColumn() As DataColumn
            Get
                Return dcProStato
            End Get
        End Property

        Public ReadOnly Property V22Column() As DataColumn
            Get
                Return dcV22
            End Get
        End Property


        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        ''' <summary>
        ''' Exposes the auto-increment column. Changing its AutoIncrementSeed or AutoIncrementStep
        ''' through this object alters the numbers given to rows created afterwards, not to existing
        ''' ones.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted whose deletion has not yet been
        ''' accepted, so it can exceed the number of rows whose values can be read.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at a position in Rows, typed as _750_085Row. An index below 0, or at or
        ''' above Count, raises an exception, and a Deleted row is returned even though its fields
        ''' cannot be read.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_085Row
            Get
                Return DirectCast(Rows(index), _750_085Row)
            End Get
        End Property

        ''' <summary>
        ''' Returns an empty table of this same class with the same columns and primary key but no
        ''' rows. It is typed as DataTable to match the base signature, so callers cast it back to
        ''' _750_085DataTable.
        ''' </summary>
        Public Overloads Overrides Function Clone() As DataTable
            Dim t As _750_085DataTable = DirectCast(MyBase.Clone(), _750_085DataTable)
            ' DataTable.Clone copies the schema into a new instance, but it does not copy this
            ' class's own column fields. InitVars runs on the copy so that bridator column properties
            ' belong to the new table rather than being unset.
            t.InitVars()
            Return t
        End Function

        ''' <summary>
        ''' Creates a typed row that is not yet in Rows, so Count, Item and FindByKey do not see it
        ''' until Add_750_085Row. Its key columns and Sys_NumDic need values before that call.
        ''' </summary>
        Public Function New_750_085Row() As _750_085Row
            Return DirectCast(NewRow(), _750_085Row)
        End Function

        ''' <summary>
        ''' DataRowCollection.Remove deletes the row and accepts that deletion at once. The row
        ''' leaves Rows immediately, and no Deleted row remains for GetChanges to report. Passing a
        ''' row that is not in this table raises an error.
        ''' </summary>
        Public Sub Remove_750_085Row(ByVal row As _750_085Row)
            Rows.Remove(row)
        End Sub


        ''' <summary>
        ''' Adding runs the table's checks: a key already used by another row raises
        ''' ConstraintException, and a null in a key column or in Sys_NumDic raises
        ''' NoNullAllowedException. A row that already belongs to a table raises ArgumentException.
        ''' </summary>
        Public Sub Add_750_085Row(ByVal row As _750_085Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows directly, so For Each over the table yields the typed rows, Deleted ones
        ''' included. Adding or removing rows during the loop invalidates the enumerator.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it creates a row, whether through NewRow, loading or
        ''' importing. Building _750_085Row here is what makes the DirectCast in Item,
        ''' New_750_085Row and FindByKey succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_085Row(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row class to use when it builds row arrays, such as the array
        ''' returned by Select, so those arrays hold _750_085Row elements.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_085Row)
        End Function

        ''' <summary>
        ''' Looks a row up by the full primary key, and the four values must follow the constraint's
        ''' order. FindByKey("A", "B", "001", 7) finds the row with ChiavePadre "A" and ChiaveCustom
        ''' "B", while swapping the first two arguments looks for a different row. If nothing
        ''' matches, Rows.Find returns Nothing, and so does this method.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_085Row

            Return DirectCast(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_085Row)
        End Function

    End Class


    ''' <summary>
    '''Represents strongly named DataRow class.
    ''' </summary>
    <DebuggerStepThrough()> _
    Partial Public Class _750_085Row
        Inherits DataRowBase

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The typed table is cached once so each accessor can reach bridator columns without
            ' casting Table again. The constructor is Friend, so rows are only created by the
            ' table through NewRowFromBuilder.
            dt750_085 = DirectCast(Table, _750_085DataTable)
        End Sub

        ''' <summary>
        ''' Each accessor reaches its cell through the cached table's ...Column property. The getter
        ''' hands the current cell and the column name to a base helper chosen by type, and the
        ''' setter hands the cell, the new value and the name to SetField.
        ''' </summary>
        Public Property FLAG() As String
            Get
                ' Reading Me(column) on a row whose state is Deleted raises
                ' DeletedRowInaccessibleException. Every getter and setter here reads the cell
                ' first, so all of them fail on deleted rows before any helper runs.
                Return GetFieldString(Me(dt750_085.FLAGColumn), dt750_085.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Whatever SetField does with the value, any assignment to this column is still
                ' bound by its MaxLength of 1.
                SetField(Me(dt750_085.FLAGColumn), value, dt750_085.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return GetFieldString(Me(dt750_085.DatVarColumn), dt750_085.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.DatVarColumn), value, dt750_085.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return GetFieldString(Me(dt750_085.OraVarColumn), dt750_085.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.OraVarColumn), value, dt750_085.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return GetFieldString(Me(dt750_085.FlagEditColumn), dt750_085.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.FlagEditColumn), value, dt750_085.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre is part of the primary key. Once the row is in the table, changing it to a
        ''' combination another row already has raises ConstraintException, and it cannot be cleared
        ''' to null.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(Me(dt750_085.ChiavePadreColumn), dt750_085.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.ChiavePadreColumn), value, dt750_085.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiaveCustom is the second key column, limited to 3 characters, and the same uniqueness
        ''' and non-null rules as ChiavePadre apply to it.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me(dt750_085.ChiaveCustomColumn), dt750_085.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.ChiaveCustomColumn), value, dt750_085.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The typed setter checks the value against the allowed combo codes before writing. The
        ''' getter goes through GetFieldShort without any check, so a value loaded from elsewhere is
        ''' returned as it is.
        ''' </summary>
        Public Property Calcolo() As Short
            Get
                Return GetFieldShort(Me(dt750_085.CalcoloColumn), dt750_085.CalcoloColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' String.Contains tests whether the text of the value is a substring of "0|1". 0
                ' gives "0" and 1 gives "1", both found, while 10 gives "10" and -1 gives "-1",
                ' neither found. So exactly 0 and 1 pass.
                If Not "0|1".Contains(value.ToString) Then
                    ' A rejected value opens a message box and leaves the cell unchanged without
                    ' raising an exception. The caller cannot tell from the setter that nothing
                    ' was written, and code running without a user interface still reaches the
                    ' MsgBox call.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_085", value.ToString))
                Else
                    SetField(Me(dt750_085.CalcoloColumn), value, dt750_085.CalcoloColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same check with the list "0|1|2", so only 0, 1 and 2 are written.
        ''' </summary>
        Public Property V10_Utilizzo() As Short
            Get
                Return GetFieldShort(Me(dt750_085.V10_UtilizzoColumn), dt750_085.V10_UtilizzoColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Multi-digit values do not slip through: 12 gives "12", which does not occur in
                ' "0|1|2" because the digits there are separated by bars, while 1 gives "1", which
                ' does.
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V10_Utilizzo della tabella 750_085", value.ToString))
                Else
                    SetField(Me(dt750_085.V10_UtilizzoColumn), value, dt750_085.V10_UtilizzoColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' V10_CodFis is limited to 11 characters, but its content is not checked here.
        ''' </summary>
        Public Property V10_CodFis() As String
            Get
                Return GetFieldString(Me(dt750_085.V10_CodFisColumn), dt750_085.V10_CodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V10_CodFisColumn), value, dt750_085.V10_CodFisColumn.ColumnName)
            End Set
        End Property


        Public Property V10_Denom() As String
            Get
                Return GetFieldString(Me(dt750_085.V10_DenomColumn), dt750_085.V10_DenomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V10_DenomColumn), value, dt750_085.V10_DenomColumn.ColumnName)
            End Set
        End Property

        Public Property V12_Codif() As String
            Get
                Return GetFieldString(Me(dt750_085.V12_CodifColumn), dt750_085.V12_CodifColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V12_CodifColumn), value, dt750_085.V12_CodifColumn.ColumnName)
            End Set
        End Property


        Public Property V12_Descr() As String
            Get
                Return GetFieldString(Me(dt750_085.V12_DescrColumn), dt750_085.V12_DescrColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V12_DescrColumn), value, dt750_085.V12_DescrColumn.ColumnName)
            End Set
        End Property


        Public Property V12_Mod() As String
            Get
                Return GetFieldString(Me(dt750_085.V12_ModColumn), dt750_085.V12_ModColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V12_ModColumn), value, dt750_085.V12_ModColumn.ColumnName)
            End Set
        End Property


        Public Property V12_Anno() As String
            Get
                Return GetFieldString(Me(dt750_085.V12_AnnoColumn), dt750_085.V12_AnnoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V12_AnnoColumn), value, dt750_085.V12_AnnoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' V13_TipoOp uses the same 0, 1, 2 list and message as V10_Utilizzo, differing only in the
        ''' column named in the text.
        ''' </summary>
        Public Property V13_TipoOp() As Short
            Get
                Return GetFieldShort(Me(dt750_085.V13_TipoOpColumn), dt750_085.V13_TipoOpColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V13_TipoOp della tabella 750_085", value.ToString))
                Else
                    SetField(Me(dt750_085.V13_TipoOpColumn), value, dt750_085.V13_TipoOpColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' V13_NumSogg has no allowed-value check, so any Int16 from -32768 to 32767 is written.
        ''' </summary>
        Public Property V13_NumSogg() As Short
            Get
                Return GetFieldShort(Me(dt750_085.V13_NumSoggColumn), dt750_085.V13_NumSoggColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_085.V13_NumSoggColumn), value, dt750_085.V13_NumSoggColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' V13_Data stays text in both directions, and nothing here converts it to or from a date.
        ''' </summary>
        Public Property V13_Data() As String
            Get
                Return GetFieldString(Me(dt750_085.V13_DataColumn), dt750_085.V13_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V13_DataColumn), value, dt750_085.V13_DataColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' V14() passes False as the third argument to GetFieldDec, so it returns the same as
        ''' V14(False).
        ''' </summary>
        Public Property V14() As Decimal

            Get
                Return GetFieldDec(Me(dt750_085.V14Column), dt750_085.V14Column.ColumnName, False)

            End Get

            Set(ByVal value As Decimal)

                SetField(Me(dt750_085.V14Column), value, dt750_085.V14Column.ColumnName)

            End Set

        End Property


        ''' <summary>
        ''' VB lets the read-only V14(bolNegative) overload V14 by its parameter. It only forwards
        ''' the flag to GetFieldDec, and since it has no setter, writes always go through the
        ''' parameterless V14.
        ''' </summary>
        Public ReadOnly Property V14(ByVal bolNegative As Boolean) As Decimal

            Get

                Return GetFieldDec(Me(dt750_085.V14Column), dt750_085.V14Column.ColumnName, bolNegative)

            End Get

        End Property


        ''' <summary>
        ''' V15 repeats the V14 pattern: the parameterless getter fixes the flag at False, and the
        ''' overload below passes it through.
        ''' </summary>
        Public Property V15() As Decimal

            Get
                Return GetFieldDec(Me(dt750_085.V15Column), dt750_085.V15Column.ColumnName, False)

            End Get
            Set(ByVal value As Decimal)

                SetField(Me(dt750_085.V15Column), value, dt750_085.V15Column.ColumnName)

            End Set
        End Property

        Public ReadOnly Property V15(ByVal bolNegative As Boolean) As Decimal

            Get

                Return GetFieldDec(Me(dt750_085.V15Column), dt750_085.V15Column.ColumnName, bolNegative)

            End Get

        End Property

        ''' <summary>
        ''' The V16 single-character fields are written without the combo check used for the Short
        ''' fields.
        ''' </summary>
        Public Property V16_c1() As String
            Get
                Return GetFieldString(Me(dt750_085.V16_c1Column), dt750_085.V16_c1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V16_c1Column), value, dt750_085.V16_c1Column.ColumnName)
            End Set
        End Property


        Public Property V16_c2() As String
            Get
                Return GetFieldString(Me(dt750_085.V16_c2Column), dt750_085.V16_c2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V16_c2Column), value, dt750_085.V16_c2Column.ColumnName)
            End Set
        End Property


        Public Property V16_c3() As String
            Get
                Return GetFieldString(Me(dt750_085.V16_c3Column), dt750_085.V16_c3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_085.V16_c3Column), value, dt750_085.V16_c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same 0, 1, 2 rule as V10_Utilizzo; a rejected value shows the message naming V17_Partec.
        ''' </summary>
        Public Property V17_Partec() As Short
            Get
                Return GetFieldShort(Me(dt750_085.V17_PartecColumn), dt750_085.V17_PartecColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V17_Partec della tabella 750_085", value.ToString))
                Else
                    SetField(Me(dt750_085.V17_PartecColumn), value, dt750_085.V17_PartecColumn.ColumnName)
                End If
            End Set
        End Property


    End Class

End Class

Partial Public Class ds750_085
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_085Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


#Region "properties"
        ''' <summary>
        ''' From here the accessors spell out Me.Item and Me.dt750_085. Me.Item(column) is the same
        ''' default indexer written as Me(column) elsewhere, so behaviour matches the shorter form.
        ''' Int64 columns read through GetFieldlong, whose third argument is False in the plain
        ''' form.
        ''' </summary>
        Public _
         Property V44() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V44Column), Me.dt750_085.V44Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V44Column), Value, Me.dt750_085.V44Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards bolNegative to GetFieldlong, so V44 with no argument
        ''' equals V44(False).
        ''' </summary>
        Public ReadOnly Property V44(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V44Column), Me.dt750_085.V44Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V45 follows the V44 pattern exactly, with GetFieldlong for reads and SetField for
        ''' writes.
        ''' </summary>
        Public Property V45() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V45Column), Me.dt750_085.V45Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V45Column), Value, Me.dt750_085.V45Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V45(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V45Column), Me.dt750_085.V45Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V46c1 and V47c1 are the only Decimal columns here and are read with GetFieldDec. All
        ''' other numeric columns go through GetFieldlong, so if a column's property type changes,
        ''' bridator Get helper must change with it.
        ''' </summary>
        Public Property V46c1() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_085.V46c1Column), Me.dt750_085.V46c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dt750_085.V46c1Column), Value, Me.dt750_085.V46c1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V46c1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_085.V46c1Column), Me.dt750_085.V46c1Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V46c2 and its flag overload below mirror the V44 pair.
        ''' </summary>
        Public Property V46c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V46c2Column), Me.dt750_085.V46c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V46c2Column), Value, Me.dt750_085.V46c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V46c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V46c2Column), Me.dt750_085.V46c2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V47c1 is Decimal while bridator pair V47c2 is Long. Copying accessors between the c1 and c2
        ''' columns would change the type read back.
        ''' </summary>
        Public Property V47c1() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_085.V47c1Column), Me.dt750_085.V47c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dt750_085.V47c1Column), Value, Me.dt750_085.V47c1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V47c1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_085.V47c1Column), Me.dt750_085.V47c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V47c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V47c2Column), Me.dt750_085.V47c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V47c2Column), Value, Me.dt750_085.V47c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V47c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V47c2Column), Me.dt750_085.V47c2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V48c1 through V50c2 are six Int64 properties of identical shape, each with a bolNegative
        ''' overload.
        ''' </summary>
        Public Property V48c1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V48c1Column), Me.dt750_085.V48c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V48c1Column), Value, Me.dt750_085.V48c1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V48c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V48c1Column), Me.dt750_085.V48c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V48c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V48c2Column), Me.dt750_085.V48c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V48c2Column), Value, Me.dt750_085.V48c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V48c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V48c2Column), Me.dt750_085.V48c2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V49c1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V49c1Column), Me.dt750_085.V49c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V49c1Column), Value, Me.dt750_085.V49c1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V49c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V49c1Column), Me.dt750_085.V49c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V49c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V49c2Column), Me.dt750_085.V49c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V49c2Column), Value, Me.dt750_085.V49c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V49c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V49c2Column), Me.dt750_085.V49c2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V50c1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V50c1Column), Me.dt750_085.V50c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V50c1Column), Value, Me.dt750_085.V50c1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V50c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V50c1Column), Me.dt750_085.V50c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V50c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V50c2Column), Me.dt750_085.V50c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V50c2Column), Value, Me.dt750_085.V50c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V50c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V50c2Column), Me.dt750_085.V50c2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Text columns such as V51c1 have no bolNegative overload; only the numeric V51 columns
        ''' get one.
        ''' </summary>
        Public Property V51c1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c1Column), Me.dt750_085.V51c1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c1Column), Value, Me.dt750_085.V51c1Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' V51c2 is the Int64 partner of V51c1 and reads through GetFieldlong.
        ''' </summary>
        Public Property V51c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c2Column), Me.dt750_085.V51c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c2Column), Value, Me.dt750_085.V51c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c2Column), Me.dt750_085.V51c2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V51c3() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c3Column), Me.dt750_085.V51c3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c3Column), Value, Me.dt750_085.V51c3Column.ColumnName)
            End Set
        End Property


        Public Property V51c4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c4Column), Me.dt750_085.V51c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c4Column), Value, Me.dt750_085.V51c4Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c4Column), Me.dt750_085.V51c4Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V51c5() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c5Column), Me.dt750_085.V51c5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c5Column), Value, Me.dt750_085.V51c5Column.ColumnName)
            End Set
        End Property


        Public Property V51c6() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c6Column), Me.dt750_085.V51c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c6Column), Value, Me.dt750_085.V51c6Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c6Column), Me.dt750_085.V51c6Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The _2 set repeats c1 to c6 with the same types: text on odd suffixes and Int64 on even
        ''' ones.
        ''' </summary>
        Public Property V51c1_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c1_2Column), Me.dt750_085.V51c1_2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c1_2Column), Value, Me.dt750_085.V51c1_2Column.ColumnName)
            End Set
        End Property


        Public Property V51c2_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c2_2Column), Me.dt750_085.V51c2_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c2_2Column), Value, Me.dt750_085.V51c2_2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c2_2Column), Me.dt750_085.V51c2_2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V51c3_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c3_2Column), Me.dt750_085.V51c3_2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c3_2Column), Value, Me.dt750_085.V51c3_2Column.ColumnName)
            End Set
        End Property


        Public Property V51c4_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c4_2Column), Me.dt750_085.V51c4_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c4_2Column), Value, Me.dt750_085.V51c4_2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c4_2Column), Me.dt750_085.V51c4_2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V51c5_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c5_2Column), Me.dt750_085.V51c5_2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c5_2Column), Value, Me.dt750_085.V51c5_2Column.ColumnName)
            End Set
        End Property


        Public Property V51c6_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c6_2Column), Me.dt750_085.V51c6_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c6_2Column), Value, Me.dt750_085.V51c6_2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c6_2Column), Me.dt750_085.V51c6_2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V52 accessors repeat the V51 layout, text on odd suffixes and Int64 with a bolNegative
        ''' overload on even ones.
        ''' </summary>
        Public Property V52c1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V52c1Column), Me.dt750_085.V52c1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V52c1Column), Value, Me.dt750_085.V52c1Column.ColumnName)
            End Set
        End Property


        Public Property V52c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V52c2Column), Me.dt750_085.V52c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V52c2Column), Value, Me.dt750_085.V52c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V52c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V52c2Column), Me.dt750_085.V52c2Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region

    End Class

End Class

Partial Public Class ds750_085
    Inherits DataSetBase


    Partial Public Class _750_085Row
        Inherits DataRowBase

#Region "Colonne di tabella"


        ''' <summary>
        ''' These accessors use the Me(...) shorthand for the default indexer but otherwise follow
        ''' the same pattern as the Me.Item form above.
        ''' </summary>
        Public Property V52c3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c3Column), Me.dt750_085.V52c3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c3Column), value, Me.dt750_085.V52c3Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' V52c4 is Int64 and, like every numeric column here, has a plain property and a read-only
        ''' bolNegative overload side by side.
        ''' </summary>
        Public Property V52c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c4Column), Me.dt750_085.V52c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c4Column), value, Me.dt750_085.V52c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V52c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c4Column), Me.dt750_085.V52c4Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V52c5() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c5Column), Me.dt750_085.V52c5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c5Column), value, Me.dt750_085.V52c5Column.ColumnName)
            End Set
        End Property


        Public Property V52c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c6Column), Me.dt750_085.V52c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c6Column), value, Me.dt750_085.V52c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V52c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c6Column), Me.dt750_085.V52c6Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V52c1_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c1_2Column), Me.dt750_085.V52c1_2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c1_2Column), value, Me.dt750_085.V52c1_2Column.ColumnName)
            End Set
        End Property


        Public Property V52c2_2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c2_2Column), Me.dt750_085.V52c2_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c2_2Column), value, Me.dt750_085.V52c2_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V52c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c2_2Column), Me.dt750_085.V52c2_2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V52c3_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c3_2Column), Me.dt750_085.V52c3_2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c3_2Column), value, Me.dt750_085.V52c3_2Column.ColumnName)
            End Set
        End Property


        Public Property V52c4_2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c4_2Column), Me.dt750_085.V52c4_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c4_2Column), value, Me.dt750_085.V52c4_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V52c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c4_2Column), Me.dt750_085.V52c4_2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V52c5_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c5_2Column), Me.dt750_085.V52c5_2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c5_2Column), value, Me.dt750_085.V52c5_2Column.ColumnName)
            End Set
        End Property


        Public Property V52c6_2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c6_2Column), Me.dt750_085.V52c6_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c6_2Column), value, Me.dt750_085.V52c6_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V52c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c6_2Column), Me.dt750_085.V52c6_2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V53c1 and V53c2 are Int64, with the usual plain and bolNegative forms.
        ''' </summary>
        Public Property V53c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V53c1Column), Me.dt750_085.V53c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V53c1Column), value, Me.dt750_085.V53c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V53c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V53c1Column), Me.dt750_085.V53c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V53c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V53c2Column), Me.dt750_085.V53c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V53c2Column), value, Me.dt750_085.V53c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V53c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V53c2Column), Me.dt750_085.V53c2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V54_CodFis is limited to 11 characters like V10_CodFis and V26_CodFis, with no format
        ''' check in the setter.
        ''' </summary>
        Public Property V54_CodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V54_CodFisColumn), Me.dt750_085.V54_CodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V54_CodFisColumn), value, Me.dt750_085.V54_CodFisColumn.ColumnName)
            End Set
        End Property


        Public Property V54_Denom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V54_DenomColumn), Me.dt750_085.V54_DenomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V54_DenomColumn), value, Me.dt750_085.V54_DenomColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The V55 group mirrors V12 and V27: Codif 6, Descr 50, Mod 1, Anno 4 and Data 8
        ''' characters.
        ''' </summary>
        Public Property V55_Codif() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_CodifColumn), Me.dt750_085.V55_CodifColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_CodifColumn), value, Me.dt750_085.V55_CodifColumn.ColumnName)
            End Set
        End Property


        Public Property V55_Descr() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_DescrColumn), Me.dt750_085.V55_DescrColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_DescrColumn), value, Me.dt750_085.V55_DescrColumn.ColumnName)
            End Set
        End Property


        Public Property V55_Mod() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_ModColumn), Me.dt750_085.V55_ModColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_ModColumn), value, Me.dt750_085.V55_ModColumn.ColumnName)
            End Set
        End Property


        Public Property V55_Anno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_AnnoColumn), Me.dt750_085.V55_AnnoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_AnnoColumn), value, Me.dt750_085.V55_AnnoColumn.ColumnName)
            End Set
        End Property


        Public Property V55_Data() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_DataColumn), Me.dt750_085.V55_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_DataColumn), value, Me.dt750_085.V55_DataColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' V56 is Decimal and read with GetFieldDec; the overload below passes bolNegative through.
        ''' </summary>
        Public Property V56() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_085.V56Column), Me.dt750_085.V56Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_085.V56Column), value, Me.dt750_085.V56Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V56(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_085.V56Column), Me.dt750_085.V56Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Provenienza is restricted in its setter to 0 and 1 through the same substring test as
        ''' Calcolo.
        ''' </summary>
        Public Property Provenienza() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_085.ProvenienzaColumn), Me.dt750_085.ProvenienzaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Comparing Contains to False is the same test as Not: 2 gives "2", absent from
                ' "0|1", so it is rejected and the message is shown.
                If "0|1".Contains(value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_085", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_085.ProvenienzaColumn), value, Me.dt750_085.ProvenienzaColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' ProCodFis has the same 11-character limit as the CodFis columns and no content check.
        ''' </summary>
        Public Property ProCodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.ProCodFisColumn), Me.dt750_085.ProCodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.ProCodFisColumn), value, Me.dt750_085.ProCodFisColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Unlike Provenienza, this Short field is written without any check on bridator value.
        ''' </summary>
        Public Property ProStato() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_085.ProStatoColumn), Me.dt750_085.ProStatoColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dt750_085.ProStatoColumn), value, Me.dt750_085.ProStatoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' V22 is Decimal, and its property sits here, near ProStato, matching where its column is
        ''' added in InitClass.
        ''' </summary>
        Public Property V22() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_085.V22Column), Me.dt750_085.V22Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_085.V22Column), value, Me.dt750_085.V22Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V22(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_085.V22Column), Me.dt750_085.V22Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Sys_NumArc is the third key column. On a row already in the table, a value that
        ''' duplicates another row's key raises ConstraintException.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.Sys_NumArcColumn), Me.dt750_085.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.Sys_NumArcColumn), value, Me.dt750_085.Sys_NumArcColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Sys_Identity is read with GetFieldInt as Int32. Writing it replaces the number the table
        ''' generated, and the new value must keep the four-column key unique and cannot be null.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_085.Sys_IdentityColumn), Me.dt750_085.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(Me.dt750_085.Sys_IdentityColumn), value, Me.dt750_085.Sys_IdentityColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Sys_NumDic must be set on every new row before it is added, because the column refuses
        ''' nulls and has no default.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_085.Sys_NumDicColumn), Me.dt750_085.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(Me.dt750_085.Sys_NumDicColumn), value, Me.dt750_085.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class


End Class
