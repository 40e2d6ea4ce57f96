Partial Public Class ds750_085
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_085DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase

        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the whole schema in a single pass. Each column's ordinal is the order in which it
        ''' is added, so inserting, removing or moving an Add shifts the ordinal of every later
        ''' column. The unique key at the end refers to four of these columns and must come after
        ''' all of them. MappingType.Element makes WriteXml emit each column as a child element
        ''' named by the string given here. Renaming that string changes the XML shape, and ReadXml
        ''' of data written under the old name leaves the renamed column empty.
        ''' </summary>
        Private Sub InitClass()
            ' MaxLength counts characters. Assigning a longer string is rejected with an
            ' ArgumentException, not truncated: "AB" cannot go into this one-character FLAG
            ' column. Shorter strings, including the empty string, are accepted, and the same rule
            ' holds for every string column below that sets MaxLength.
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
            ' The "PK" entry lives in ExtendedProperties, a free-form bag that ADO.NET itself
            ' never reads. It does not make the column part of the primary key; only code that
            ' looks up "PK" sees it. The key that is actually enforced is the constraint at the
            ' end of InitClass.
            dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
            ' Like ChiavePadre, this column is marked "PK". The enforced key also includes
            ' Sys_NumArc and Sys_Identity, which carry no such mark. Code that builds a key from
            ' the "PK" marks therefore sees two columns, while the table checks four.
            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            ' Short columns hold -32768 to 32767. Assigning a value outside that range, such as
            ' 40000, fails on assignment instead of wrapping.
            dcCalcolo = New System.Data.DataColumn("Calcolo", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcolo)
            dcV10_Utilizzo = New System.Data.DataColumn("V10_Utilizzo", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV10_Utilizzo)
            ' The CodFis columns here and at V26, V54 and ProCodFis all allow 11 characters. A
            ' 12-character value is rejected.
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
            dcV13_TipoOp = New System.Data.DataColumn("V13_TipoOp", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV13_TipoOp)
            dcV13_NumSogg = New System.Data.DataColumn("V13_NumSogg", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV13_NumSogg)
            dcV13_Data = New System.Data.DataColumn("V13_Data", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV13_Data.MaxLength = 8
            MyBase.Columns.Add(dcV13_Data)
            ' V14 is Decimal and keeps fractional parts, while most of the numeric fields below
            ' are Long and hold whole numbers only. Switching a column between these types changes
            ' what values it can store.
            dcV14 = New System.Data.DataColumn("V14", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV14)
            dcV15 = New System.Data.DataColumn("V15", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV15)
            dcV16_c1 = New System.Data.DataColumn("V16_c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV16_c1.MaxLength = 1
            MyBase.Columns.Add(dcV16_c1)
            dcV16_c2 = New System.Data.DataColumn("V16_c2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV16_c2.MaxLength = 1
            MyBase.Columns.Add(dcV16_c2)
            dcV16_c3 = New System.Data.DataColumn("V16_c3", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV16_c3.MaxLength = 1
            MyBase.Columns.Add(dcV16_c3)
            dcV17_Partec = New System.Data.DataColumn("V17_Partec", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV17_Partec)
            dcV18_c1 = New System.Data.DataColumn("V18_c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV18_c1.MaxLength = 8
            MyBase.Columns.Add(dcV18_c1)
            dcV18_c2 = New System.Data.DataColumn("V18_c2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV18_c2.MaxLength = 8
            MyBase.Columns.Add(dcV18_c2)
            dcV18_c3 = New System.Data.DataColumn("V18_c3", GetType(String), Nothing, System.Data.MappingType.Element)
            dcV18_c3.MaxLength = 8
            MyBase.Columns.Add(dcV18_c3)
            ' Long columns are 64-bit integers with no fractional part.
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
            dcV28 = New System.Data.DataColumn("V28", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV28)
            dcV29c2 = New System.Data.DataColumn("V29c2", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV29c2)
            dcV29c3 = New System.Data.DataColumn("V29c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV29c3)
            dcV30c3 = New System.Data.DataColumn("V30c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV30c3)
            ' In V31 to V34 the c1 text allows 24 characters, c2 is Short and c3 is Long. In V36
            ' to V39, c2 is Long instead. A value of 50000 therefore fits V36c2 but not V31c2,
            ' even though the rows look alike.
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
            dcV35c2 = New System.Data.DataColumn("V35c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV35c2)
            dcV35c3 = New System.Data.DataColumn("V35c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV35c3)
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
            ' In V46 and V47 the c1 column is Decimal while c2 is Long, so only c1 keeps
            ' fractional parts.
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
            ' V51 and V52 alternate 8-character text and Long values across six slots, then repeat
            ' the same six with a "_2" suffix. Adding or moving one slot shifts the ordinals of
            ' all the slots after it.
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
            dcV53c1 = New System.Data.DataColumn("V53c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV53c1)
            dcV53c2 = New System.Data.DataColumn("V53c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcV53c2)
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
            ' Provenienza and ProStato are Short, so they are limited to -32768 to 32767.
            ' ProCodFis is text of at most 11 characters.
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
            ' Sys_NumArc allows 3 characters and is the third column of the enforced key. Two rows
            ' differing only here do not conflict.
            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' The table fills Sys_Identity itself when a row is created, so callers need not set
            ' it before Rows.Add. With seed 1 and step 1, three new rows on an empty table get 1,
            ' 2 and 3. A larger value stored in the column moves the counter past it: after a row
            ' with 40 is loaded, the next new row gets 41. This column is part of the key at the
            ' end of InitClass. Changing the seed or step changes which key values new rows take.
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Sys_NumDic rejects nulls but has no default and no auto-increment. A row added
            ' without a value here fails with NoNullAllowedException, so callers must set it
            ' before Rows.Add. It is not part of the key, so rows may share a value.
            dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' This constraint makes ChiavePadre, ChiaveCustom, Sys_NumArc and Sys_Identity, in
            ' that order, the table's primary key. Rows.Find therefore expects four values in
            ' exactly this order, and DataSet.Merge matches incoming rows on this key. A row whose
            ' four values equal those of an existing row raises ConstraintException while
            ' constraints are enforced. For example, rows keyed ("A","B","C",1) and
            ' ("A","B","C",2) can coexist, but a second ("A","B","C",1) is rejected. Every column
            ' named here must already be in this table's Columns, so this line has to stay after
            ' all four Add calls. The name "Uqc750_085" must also be unique within this table's
            ' Constraints.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_085", New System.Data.DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))

        End Sub

        ''' <summary>
        ''' Each Column property returns the same DataColumn instance that InitClass added. Callers
        ''' can then index a row with the column object, as in row(table.FLAGColumn), and skip the
        ''' lookup by name string.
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

        ''' <summary>
        ''' ChiavePadreColumn is the first column of the enforced key. It must be supplied first in
        ''' any key array passed to Rows.Find.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

        ''' <summary>
        ''' ChiaveCustomColumn is the second column of the enforced key. It must be supplied second
        ''' in any key array passed to Rows.Find.
        ''' </summary>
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
