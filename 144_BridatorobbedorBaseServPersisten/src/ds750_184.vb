Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_184

    Inherits DataSetBase
    Partial Public Class _750_184DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Builds every column of one record in a fixed order. Columns.Add assigns ordinals in call
        ''' order, so inserting, moving or removing a block shifts the ordinal of every later
        ''' column. Anything that reads or writes this table by position instead of by name depends
        ''' on this exact sequence. Every column is created with a Nothing expression, so none is
        ''' computed. Totals and final values are stored as given, and the table never derives them
        ''' from their parts. Every column is MappingType.Element, so WriteXml writes each one as a
        ''' child element named after the column string. Apart from Sys_Identity and the five key
        ''' columns, all columns keep the default AllowDBNull of True and have no DefaultValue. A
        ''' new row therefore holds DBNull in them, not 0 or an empty string, and readers must test
        ''' for DBNull before converting. Each column name must be new to the table: adding a name
        ''' already present throws DuplicateNameException.
        ''' </summary>
        Private Sub InitClass()

            ' MaxLength only caps length and does not truncate: assigning a longer string raises
            ' an exception. An empty string is still accepted.
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)


            ' ChiavePadre, ChiaveCustom and ChiaveMov are four, three and four characters wide.
            ' Each value's length is checked on assignment here, and the combination is checked
            ' for uniqueness by the constraint at the end of this method.
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry in ExtendedProperties is only metadata, and ADO.NET does not act on
            ' it. It neither sets PrimaryKey nor adds a constraint. It is also set only on the
            ' three Chiave columns, while the constraint at the end of this method keys on five.
            ' Code that finds key columns through this property sees three, whereas the table's
            ' real PrimaryKey has five.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadre)


            ' One character narrower than the other two Chiave columns, so a four-character value
            ' is rejected here.
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiaveCustom)


            dcChiaveMov = New DataColumn("ChiaveMov", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiaveMov)


            dcS1QuaRif = New DataColumn("S1QuaRif", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS1QuaRif.MaxLength = 2
            Me.Columns.Add(dcS1QuaRif)


            ' Amount columns are Long, so the fractional part of any value stored in them is not
            ' kept. Text assigned to them must convert to a whole number or the assignment fails.
            ' No column restricts sign, so negative amounts are accepted everywhere. S401IntAiuto,
            ' declared as Decimal, is the only column that keeps fractions.
            dcS2c1 = New DataColumn("S2c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS2c1)


            dcS2c2 = New DataColumn("S2c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS2c2)


            dcS2c3 = New DataColumn("S2c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS2c3)


            dcS2c4 = New DataColumn("S2c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS2c4)


            dcS3c1 = New DataColumn("S3c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS3c1)


            dcS3c2 = New DataColumn("S3c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS3c2)


            dcS3c3 = New DataColumn("S3c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS3c3)


            dcS3c4 = New DataColumn("S3c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS3c4)


            dcS4c1 = New DataColumn("S4c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS4c1)


            dcS4c2 = New DataColumn("S4c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS4c2)


            dcS4c3 = New DataColumn("S4c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS4c3)


            dcS4c4 = New DataColumn("S4c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS4c4)


            dcS5PerdLim = New DataColumn("S5PerdLim", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS5PerdLim)


            dcS6PerdPiena = New DataColumn("S6PerdPiena", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS6PerdPiena)


            dcS7PlusvRat_c1 = New DataColumn("S7PlusvRat_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS7PlusvRat_c1)


            dcS7PlusvRat_c2 = New DataColumn("S7PlusvRat_c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS7PlusvRat_c2)


            dcS8QuotaPlusv_c1 = New DataColumn("S8QuotaPlusv_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS8QuotaPlusv_c1)


            dcS8QuotaPlusv_c2 = New DataColumn("S8QuotaPlusv_c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS8QuotaPlusv_c2)


            dcS9ContrRat_c1 = New DataColumn("S9ContrRat_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS9ContrRat_c1)


            dcS10QuotaContr_c2 = New DataColumn("S10QuotaContr_c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS10QuotaContr_c2)


            ' S11_Impegno is one-character text while the other S11 columns are Short. The S11
            ' fields therefore cannot all be read or copied with one type.
            dcS11_Impegno = New DataColumn("S11_Impegno", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS11_Impegno.MaxLength = 1
            Me.Columns.Add(dcS11_Impegno)


            ' Short columns hold -32768 to 32767. A value outside that range fails on assignment
            ' instead of wrapping.
            dcS11_Esclusione = New DataColumn("S11_Esclusione", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS11_Esclusione)


            dcS11_CausaDisap = New DataColumn("S11_CausaDisap", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS11_CausaDisap)


            dcS11_SocNonOp = New DataColumn("S11_SocNonOp", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS11_SocNonOp)


            dcS11_Irap = New DataColumn("S11_Irap", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS11_Irap)


            dcS11_IVA = New DataColumn("S11_IVA", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS11_IVA)


            dcS11_CasiPar = New DataColumn("S11_CasiPar", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS11_CasiPar)


            dcS12_c1 = New DataColumn("S12_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS12_c1)


            dcS12_c4 = New DataColumn("S12_c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS12_c4)


            dcS13_c1 = New DataColumn("S13_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS13_c1)


            dcS13_c4 = New DataColumn("S13_c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS13_c4)


            dcS14_c1 = New DataColumn("S14_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS14_c1)


            dcS14_c4 = New DataColumn("S14_c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS14_c4)


            dcS15_c1 = New DataColumn("S15_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS15_c1)


            dcS15_c4 = New DataColumn("S15_c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS15_c4)


            dcS16_c1 = New DataColumn("S16_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS16_c1)


            dcS16_c4 = New DataColumn("S16_c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS16_c4)


            dcS17_c1 = New DataColumn("S17_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS17_c1)


            dcS17_c4 = New DataColumn("S17_c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS17_c4)


            dcS18_c2 = New DataColumn("S18_c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS18_c2)


            dcS18_c3 = New DataColumn("S18_c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS18_c3)


            dcS18_c5 = New DataColumn("S18_c5", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS18_c5)


            dcS19_c1 = New DataColumn("S19_c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS19_c1)


            dcS19_c2 = New DataColumn("S19_c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS19_c2)


            dcS19_c3 = New DataColumn("S19_c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS19_c3)


            dcS19_c4 = New DataColumn("S19_c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS19_c4)


            dcS20 = New DataColumn("S20", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS20)


            ' Sixteen characters, like the other CodFisCont, S41CodFis, S43_CodFis and CodFisForn
            ' columns. The S45CodFis, S121 to S123 and S130 to S133 CodFis columns allow only 11,
            ' so a 16-character value copied into one of those is rejected.
            dcS21_CodFisCont = New DataColumn("S21_CodFisCont", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS21_CodFisCont.MaxLength = 16
            Me.Columns.Add(dcS21_CodFisCont)


            dcS21_Denom1 = New DataColumn("S21_Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS21_Denom1.MaxLength = 50
            Me.Columns.Add(dcS21_Denom1)


            ' One-character text rather than Boolean, so readers compare characters instead of
            ' testing True or False.
            dcS21_SoggNoRes = New DataColumn("S21_SoggNoRes", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS21_SoggNoRes.MaxLength = 1
            Me.Columns.Add(dcS21_SoggNoRes)


            dcS21_R1_UtDistr = New DataColumn("S21_R1_UtDistr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS21_R1_UtDistr)


            ' S22 repeats the S21 layout column for column, with the same types and lengths. Code
            ' that handles both sections alike relies on that match, so a width changed in one
            ' needs the same change in the other.
            dcS22_CodFisCont = New DataColumn("S22_CodFisCont", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS22_CodFisCont.MaxLength = 16
            Me.Columns.Add(dcS22_CodFisCont)


            dcS22_Denom1 = New DataColumn("S22_Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS22_Denom1.MaxLength = 50
            Me.Columns.Add(dcS22_Denom1)


            dcS22_SoggNoRes = New DataColumn("S22_SoggNoRes", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS22_SoggNoRes.MaxLength = 1
            Me.Columns.Add(dcS22_SoggNoRes)


            dcS22_R1_UtDistr = New DataColumn("S22_R1_UtDistr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS22_R1_UtDistr)


            ' S24 and S25 alternate count and amount: the Num columns are Short and the Imp
            ' columns are Long. A count above 32767 does not fit here, even though amounts of any
            ' size do.
            dcS24_c1Num = New DataColumn("S24_c1Num", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS24_c1Num)


            dcS24_c2Imp = New DataColumn("S24_c2Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS24_c2Imp)


            dcS24_c3Num = New DataColumn("S24_c3Num", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS24_c3Num)


            dcS24_c4Imp = New DataColumn("S24_c4Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS24_c4Imp)


            dcS25_c1Num = New DataColumn("S25_c1Num", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS25_c1Num)


            dcS25_c2Imp = New DataColumn("S25_c2Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS25_c2Imp)


            dcS25_c3Num = New DataColumn("S25_c3Num", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS25_c3Num)


            dcS25_c4Imp = New DataColumn("S25_c4Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS25_c4Imp)


            dcS26SpNewCostResiduo = New DataColumn("S26SpNewCostResiduo", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS26SpNewCostResiduo)


            ' S27 to S36 are ten blocks with one layout: a 50-character VoceBilancio and the four
            ' Long columns ValIni, Incr, Decr and ValFin.
            dcS27VoceBilancio = New DataColumn("S27VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS27VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS27VoceBilancio)


            dcS27ValIni = New DataColumn("S27ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS27ValIni)


            dcS27Incr = New DataColumn("S27Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS27Incr)


            dcS27Decr = New DataColumn("S27Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS27Decr)


            ' Stored as given, not derived from ValIni, Incr and Decr, so any relation among the
            ' four must be kept by the code that fills the row. Nothing checks, for example, that
            ' ValFin equals ValIni + Incr - Decr: values of 1000, 200, 50 and 900 are all stored
            ' without complaint.
            dcS27ValFin = New DataColumn("S27ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS27ValFin)


            ' Same layout as S27, and the ten blocks differ only in the section number in their
            ' names. Names built as "S" & n & "ValIni", for n from 27 to 36, therefore find every
            ' block.
            dcS28VoceBilancio = New DataColumn("S28VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS28VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS28VoceBilancio)


            dcS28ValIni = New DataColumn("S28ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS28ValIni)


            dcS28Incr = New DataColumn("S28Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS28Incr)


            dcS28Decr = New DataColumn("S28Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS28Decr)


            dcS28ValFin = New DataColumn("S28ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS28ValFin)


            dcS29VoceBilancio = New DataColumn("S29VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS29VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS29VoceBilancio)


            dcS29ValIni = New DataColumn("S29ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS29ValIni)


            dcS29Incr = New DataColumn("S29Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS29Incr)


            dcS29Decr = New DataColumn("S29Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS29Decr)


            dcS29ValFin = New DataColumn("S29ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS29ValFin)


            dcS30VoceBilancio = New DataColumn("S30VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS30VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS30VoceBilancio)


            dcS30ValIni = New DataColumn("S30ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS30ValIni)


            dcS30Incr = New DataColumn("S30Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS30Incr)


            dcS30Decr = New DataColumn("S30Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS30Decr)


            dcS30ValFin = New DataColumn("S30ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS30ValFin)


            dcS31VoceBilancio = New DataColumn("S31VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS31VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS31VoceBilancio)


            dcS31ValIni = New DataColumn("S31ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS31ValIni)


            dcS31Incr = New DataColumn("S31Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS31Incr)


            dcS31Decr = New DataColumn("S31Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS31Decr)


            dcS31ValFin = New DataColumn("S31ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS31ValFin)


            dcS32VoceBilancio = New DataColumn("S32VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS32VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS32VoceBilancio)


            dcS32ValIni = New DataColumn("S32ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS32ValIni)


            dcS32Incr = New DataColumn("S32Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS32Incr)


            dcS32Decr = New DataColumn("S32Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS32Decr)


            dcS32ValFin = New DataColumn("S32ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS32ValFin)


            dcS33VoceBilancio = New DataColumn("S33VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS33VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS33VoceBilancio)


            dcS33ValIni = New DataColumn("S33ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS33ValIni)


            dcS33Incr = New DataColumn("S33Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS33Incr)


            dcS33Decr = New DataColumn("S33Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS33Decr)


            dcS33ValFin = New DataColumn("S33ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS33ValFin)


            dcS34VoceBilancio = New DataColumn("S34VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS34VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS34VoceBilancio)


            dcS34ValIni = New DataColumn("S34ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS34ValIni)


            dcS34Incr = New DataColumn("S34Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS34Incr)


            dcS34Decr = New DataColumn("S34Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS34Decr)


            dcS34ValFin = New DataColumn("S34ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS34ValFin)


            dcS35VoceBilancio = New DataColumn("S35VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS35VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS35VoceBilancio)


            dcS35ValIni = New DataColumn("S35ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS35ValIni)


            dcS35Incr = New DataColumn("S35Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS35Incr)


            dcS35Decr = New DataColumn("S35Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS35Decr)


            dcS35ValFin = New DataColumn("S35ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS35ValFin)


            dcS36VoceBilancio = New DataColumn("S36VoceBilancio", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS36VoceBilancio.MaxLength = 50
            Me.Columns.Add(dcS36VoceBilancio)


            dcS36ValIni = New DataColumn("S36ValIni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS36ValIni)


            dcS36Incr = New DataColumn("S36Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS36Incr)


            dcS36Decr = New DataColumn("S36Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS36Decr)


            dcS36ValFin = New DataColumn("S36ValFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS36ValFin)


            ' S40 stands alone as a Short.
            dcS40 = New DataColumn("S40", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS40)


            dcS41CodFis = New DataColumn("S41CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS41CodFis.MaxLength = 16
            Me.Columns.Add(dcS41CodFis)


            dcS41Ritenute = New DataColumn("S41Ritenute", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS41Ritenute)


            ' The S42 type and document columns are one-character texts, while S42_c5CompPos and
            ' S42_c6CompNeg are Long.
            dcS42_c1TipoContrA = New DataColumn("S42_c1TipoContrA", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS42_c1TipoContrA.MaxLength = 1
            Me.Columns.Add(dcS42_c1TipoContrA)


            dcS42_c2TipoContrB = New DataColumn("S42_c2TipoContrB", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS42_c2TipoContrB.MaxLength = 1
            Me.Columns.Add(dcS42_c2TipoContrB)


            dcS42_c3TipoContrC = New DataColumn("S42_c3TipoContrC", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS42_c3TipoContrC.MaxLength = 1
            Me.Columns.Add(dcS42_c3TipoContrC)


            dcS42_c4PossDoc = New DataColumn("S42_c4PossDoc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS42_c4PossDoc.MaxLength = 1
            Me.Columns.Add(dcS42_c4PossDoc)


            dcS42_c5CompPos = New DataColumn("S42_c5CompPos", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS42_c5CompPos)


            dcS42_c6CompNeg = New DataColumn("S42_c6CompNeg", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS42_c6CompNeg)


            dcS43_CodFis = New DataColumn("S43_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS43_CodFis.MaxLength = 16
            Me.Columns.Add(dcS43_CodFis)


            ' S43_FisEst allows 20 characters against 16 for S43_CodFis. S43_Denom1 allows 60,
            ' while the S21 and S22 Denom1 columns allow 50, so copying a denomination from S43
            ' into them can exceed their limit.
            dcS43_FisEst = New DataColumn("S43_FisEst", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS43_FisEst.MaxLength = 20
            Me.Columns.Add(dcS43_FisEst)


            dcS43_Denom1 = New DataColumn("S43_Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS43_Denom1.MaxLength = 60
            Me.Columns.Add(dcS43_Denom1)


            dcS43_CodRapp = New DataColumn("S43_CodRapp", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS43_CodRapp.MaxLength = 2
            Me.Columns.Add(dcS43_CodRapp)


            ' The S44DedAce amounts are ten Long columns. S44DedAceCredDaRest belongs with them by
            ' name but is added near the end of this method, so it does not sit next to them in
            ' ordinal order.
            dcS44DedAceSpettante = New DataColumn("S44DedAceSpettante", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceSpettante)


            dcS44DedAceResPrecDich = New DataColumn("S44DedAceResPrecDich", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceResPrecDich)


            dcS44DedAceRicevuto = New DataColumn("S44DedAceRicevuto", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceRicevuto)


            dcS44DedAceCompensato = New DataColumn("S44DedAceCompensato", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceCompensato)


            dcS44DedAceAttribuito = New DataColumn("S44DedAceAttribuito", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceAttribuito)


            dcS44DedAceCeduto = New DataColumn("S44DedAceCeduto", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceCeduto)


            dcS44DedAceRimborso = New DataColumn("S44DedAceRimborso", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceRimborso)


            dcS44DedAceTraspCons = New DataColumn("S44DedAceTraspCons", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceTraspCons)


            dcS44DedAceResiduo = New DataColumn("S44DedAceResiduo", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceResiduo)


            dcS44DedAceRiversato = New DataColumn("S44DedAceRiversato", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceRiversato)


            ' The S45 section mixes Long amounts with text: S45CodFis allows 11 characters and
            ' S45c14 allows 3. S45RecACEInn and S45ParIva are added much later in this method.
            dcS45Incr = New DataColumn("S45Incr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45Incr)


            dcS45Decr = New DataColumn("S45Decr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45Decr)


            dcS45Rid = New DataColumn("S45Rid", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45Rid)


            dcS45Diff = New DataColumn("S45Diff", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45Diff)


            dcS45PatrNetto = New DataColumn("S45PatrNetto", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45PatrNetto)


            dcS45MinImp = New DataColumn("S45MinImp", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45MinImp)


            dcS45Rend = New DataColumn("S45Rend", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45Rend)


            dcS45CodFis = New DataColumn("S45CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS45CodFis.MaxLength = 11
            Me.Columns.Add(dcS45CodFis)


            dcS45RendAttr = New DataColumn("S45RendAttr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45RendAttr)


            ' S45c10 is Long while S45c14 below is text, so a cN suffix does not tell the type.
            dcS45c10 = New DataColumn("S45c10", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45c10)


            dcS45RendTot = New DataColumn("S45RendTot", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45RendTot)


            dcS45EccCreIrap = New DataColumn("S45EccCreIrap", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45EccCreIrap)


            dcS45EccAttr = New DataColumn("S45EccAttr", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45EccAttr)


            dcS45c14 = New DataColumn("S45c14", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS45c14.MaxLength = 3
            Me.Columns.Add(dcS45c14)


            ' S46c1 is Short while S46c2 to S46c11 are Long.
            dcS46c1 = New DataColumn("S46c1", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c1)


            dcS46c2 = New DataColumn("S46c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c2)


            dcS46c3 = New DataColumn("S46c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c3)


            dcS46c4 = New DataColumn("S46c4", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c4)


            dcS46c5 = New DataColumn("S46c5", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c5)


            dcS46c6 = New DataColumn("S46c6", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c6)


            dcS46c7 = New DataColumn("S46c7", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c7)


            dcS46c8 = New DataColumn("S46c8", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c8)


            dcS46c9 = New DataColumn("S46c9", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c9)


            dcS46c10 = New DataColumn("S46c10", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c10)


            dcS46c11 = New DataColumn("S46c11", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS46c11)


            ' Every S47 column is text. S47_Cap and S47_CodCom are therefore kept exactly as
            ' given, including any leading zeros, and no numeric check applies to them.
            dcS47_Abbonamento = New DataColumn("S47_Abbonamento", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS47_Abbonamento.MaxLength = 40
            Me.Columns.Add(dcS47_Abbonamento)


            dcS47_NumAbb = New DataColumn("S47_NumAbb", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS47_NumAbb.MaxLength = 10
            Me.Columns.Add(dcS47_NumAbb)


            dcS47_Com = New DataColumn("S47_Com", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS47_Com.MaxLength = 28
            Me.Columns.Add(dcS47_Com)


            dcS47_Pro = New DataColumn("S47_Pro", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS47_Pro.MaxLength = 2
            Me.Columns.Add(dcS47_Pro)


            dcS47_CodCom = New DataColumn("S47_CodCom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS47_CodCom.MaxLength = 4
            Me.Columns.Add(dcS47_CodCom)


            dcS47_Frazione = New DataColumn("S47_Frazione", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS47_Frazione.MaxLength = 30
            Me.Columns.Add(dcS47_Frazione)


            dcS47_Cap = New DataColumn("S47_Cap", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS47_Cap.MaxLength = 5
            Me.Columns.Add(dcS47_Cap)


            dcS47_Categ = New DataColumn("S47_Categ", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS47_Categ.MaxLength = 1
            Me.Columns.Add(dcS47_Categ)


            ' Kept as text of up to eight characters. The table does no date check, and sorting or
            ' filtering on this column compares strings, not dates.
            dcS47_DataVer = New DataColumn("S47_DataVer", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS47_DataVer.MaxLength = 8
            Me.Columns.Add(dcS47_DataVer)


            ' The S48 to S53 CR columns come in C1 and C2 pairs, except S50, which has only C2.
            ' Code that loops over the pairs has to skip the missing S50 C1.
            dcS48CR_AmmCompC1 = New DataColumn("S48CR_AmmCompC1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS48CR_AmmCompC1)


            dcS48CR_AmmCompC2 = New DataColumn("S48CR_AmmCompC2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS48CR_AmmCompC2)


            dcS49CR_PerditeC1 = New DataColumn("S49CR_PerditeC1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS49CR_PerditeC1)


            dcS49CR_PerditeC2 = New DataColumn("S49CR_PerditeC2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS49CR_PerditeC2)


            dcS50CR_DifferC2 = New DataColumn("S50CR_DifferC2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS50CR_DifferC2)


            dcS51CR_SvalC1 = New DataColumn("S51CR_SvalC1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS51CR_SvalC1)


            dcS51CR_SvalC2 = New DataColumn("S51CR_SvalC2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS51CR_SvalC2)


            dcS52CR_RisFinC1 = New DataColumn("S52CR_RisFinC1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS52CR_RisFinC1)


            dcS52CR_RisFinC2 = New DataColumn("S52CR_RisFinC2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS52CR_RisFinC2)


            dcS53CR_ValoreC1 = New DataColumn("S53CR_ValoreC1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS53CR_ValoreC1)


            dcS53CR_ValoreC2 = New DataColumn("S53CR_ValoreC2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS53CR_ValoreC2)


            ' S54 to S65 are c1 and c2 pairs of Long, one pair per section.
            dcS54_c1Immobili = New DataColumn("S54_c1Immobili", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS54_c1Immobili)


            dcS54_c2Immobili = New DataColumn("S54_c2Immobili", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS54_c2Immobili)


            dcS55_c1AttiImmat = New DataColumn("S55_c1AttiImmat", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS55_c1AttiImmat)


            dcS55_c2AttiImmat = New DataColumn("S55_c2AttiImmat", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS55_c2AttiImmat)


            dcS56_c1AltreAtt = New DataColumn("S56_c1AltreAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS56_c1AltreAtt)


            dcS56_c2AltreAtt = New DataColumn("S56_c2AltreAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS56_c2AltreAtt)


            dcS57_c1Partec = New DataColumn("S57_c1Partec", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS57_c1Partec)


            dcS57_c2Partec = New DataColumn("S57_c2Partec", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS57_c2Partec)


            dcS58_c1AltreAttFin = New DataColumn("S58_c1AltreAttFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS58_c1AltreAttFin)


            dcS58_c2AltreAttFin = New DataColumn("S58_c2AltreAttFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS58_c2AltreAttFin)


            dcS59_c1ImpDiff = New DataColumn("S59_c1ImpDiff", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS59_c1ImpDiff)


            dcS59_c2ImpDiff = New DataColumn("S59_c2ImpDiff", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS59_c2ImpDiff)


            dcS60_c1InvImm = New DataColumn("S60_c1InvImm", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS60_c1InvImm)


            dcS60_c2InvImm = New DataColumn("S60_c2InvImm", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS60_c2InvImm)


            dcS61_c1Rim = New DataColumn("S61_c1Rim", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS61_c1Rim)


            dcS61_c2Rim = New DataColumn("S61_c2Rim", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS61_c2Rim)


            dcS62_c1Crediti = New DataColumn("S62_c1Crediti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS62_c1Crediti)


            dcS62_c2Crediti = New DataColumn("S62_c2Crediti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS62_c2Crediti)


            dcS63_c1AttFin = New DataColumn("S63_c1AttFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS63_c1AttFin)


            dcS63_c2AttFin = New DataColumn("S63_c2AttFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS63_c2AttFin)


            dcS64_c1FondiLiq = New DataColumn("S64_c1FondiLiq", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS64_c1FondiLiq)


            dcS64_c2FondiLiq = New DataColumn("S64_c2FondiLiq", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS64_c2FondiLiq)


            dcS65_c1LavCorso = New DataColumn("S65_c1LavCorso", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS65_c1LavCorso)


            dcS65_c2LavCorso = New DataColumn("S65_c2LavCorso", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS65_c2LavCorso)


            ' S66 has four columns, c1 to c4, where the sections around it have two. S74 below is
            ' the same.
            dcS66_c1CapSociale = New DataColumn("S66_c1CapSociale", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS66_c1CapSociale)


            dcS66_c2CapSociale = New DataColumn("S66_c2CapSociale", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS66_c2CapSociale)


            dcS66_c3CapSociale = New DataColumn("S66_c3CapSociale", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS66_c3CapSociale)


            dcS66_c4CapSociale = New DataColumn("S66_c4CapSociale", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS66_c4CapSociale)


            dcS67_c1Riserve = New DataColumn("S67_c1Riserve", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS67_c1Riserve)


            dcS67_c2Riserve = New DataColumn("S67_c2Riserve", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS67_c2Riserve)


            dcS68_c1UtiliEsPrec = New DataColumn("S68_c1UtiliEsPrec", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS68_c1UtiliEsPrec)


            dcS68_c2UtiliEsPrec = New DataColumn("S68_c2UtiliEsPrec", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS68_c2UtiliEsPrec)


            dcS69_c1UtiliEs = New DataColumn("S69_c1UtiliEs", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS69_c1UtiliEs)


            dcS69_c2UtiliEs = New DataColumn("S69_c2UtiliEs", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS69_c2UtiliEs)


            dcS70_c1FinObblig = New DataColumn("S70_c1FinObblig", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS70_c1FinObblig)


            dcS70_c2FinObblig = New DataColumn("S70_c2FinObblig", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS70_c2FinObblig)


            dcS71_c1Banche = New DataColumn("S71_c1Banche", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS71_c1Banche)


            dcS71_c2Banche = New DataColumn("S71_c2Banche", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS71_c2Banche)


            dcS72_c1AltrePass = New DataColumn("S72_c1AltrePass", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS72_c1AltrePass)


            dcS72_c2AltrePass = New DataColumn("S72_c2AltrePass", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS72_c2AltrePass)


            dcS73_c1ImpDiff = New DataColumn("S73_c1ImpDiff", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS73_c1ImpDiff)


            dcS73_c2ImpDiff = New DataColumn("S73_c2ImpDiff", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS73_c2ImpDiff)


            dcS74_c1Fondi = New DataColumn("S74_c1Fondi", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS74_c1Fondi)


            dcS74_c2Fondi = New DataColumn("S74_c2Fondi", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS74_c2Fondi)


            dcS74_c3Fondi = New DataColumn("S74_c3Fondi", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS74_c3Fondi)


            dcS74_c4Fondi = New DataColumn("S74_c4Fondi", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS74_c4Fondi)


            dcS75_c1Debiti = New DataColumn("S75_c1Debiti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS75_c1Debiti)


            dcS75_c2Debiti = New DataColumn("S75_c2Debiti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS75_c2Debiti)


            dcS76_c1Finanz = New DataColumn("S76_c1Finanz", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS76_c1Finanz)


            dcS76_c2Finanz = New DataColumn("S76_c2Finanz", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS76_c2Finanz)


            dcS77_c1Anticipi = New DataColumn("S77_c1Anticipi", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS77_c1Anticipi)


            dcS77_c2Anticipi = New DataColumn("S77_c2Anticipi", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS77_c2Anticipi)


            dcS78_c1Passivita = New DataColumn("S78_c1Passivita", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS78_c1Passivita)


            dcS78_c2Passivita = New DataColumn("S78_c2Passivita", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS78_c2Passivita)


            dcS79Ricavi = New DataColumn("S79Ricavi", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS79Ricavi)


            dcS80AltriRic = New DataColumn("S80AltriRic", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS80AltriRic)


            dcS81VarRimanenze = New DataColumn("S81VarRimanenze", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS81VarRimanenze)


            dcS82MateriePrime = New DataColumn("S82MateriePrime", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS82MateriePrime)


            dcS83CostiDip = New DataColumn("S83CostiDip", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS83CostiDip)


            dcS84SvalAmm = New DataColumn("S84SvalAmm", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS84SvalAmm)


            dcS85AltriCosti = New DataColumn("S85AltriCosti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS85AltriCosti)


            ' S86CostiTot, S87RisGestOp and S95RisGestOp are stored values. The table does not
            ' derive them from the cost and revenue columns around them.
            dcS86CostiTot = New DataColumn("S86CostiTot", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS86CostiTot)


            dcS87RisGestOp = New DataColumn("S87RisGestOp", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS87RisGestOp)


            dcS88RicaviDest = New DataColumn("S88RicaviDest", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS88RicaviDest)


            dcS89CostiDest = New DataColumn("S89CostiDest", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS89CostiDest)


            dcS90UtLordo = New DataColumn("S90UtLordo", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS90UtLordo)


            dcS91AltriRicDest = New DataColumn("S91AltriRicDest", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS91AltriRicDest)


            dcS92CostiDistrib = New DataColumn("S92CostiDistrib", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS92CostiDistrib)


            dcS93CostiAmm = New DataColumn("S93CostiAmm", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS93CostiAmm)


            dcS94AltriCostiOp = New DataColumn("S94AltriCostiOp", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS94AltriCostiOp)


            dcS95RisGestOp = New DataColumn("S95RisGestOp", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS95RisGestOp)


            dcS96ProvFinanz = New DataColumn("S96ProvFinanz", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS96ProvFinanz)


            dcS97ImmImmat = New DataColumn("S97ImmImmat", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS97ImmImmat)


            dcS98_c1FdoAmmort = New DataColumn("S98_c1FdoAmmort", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS98_c1FdoAmmort)


            dcS98_c2ImmMat = New DataColumn("S98_c2ImmMat", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS98_c2ImmMat)


            dcS99ImmFin = New DataColumn("S99ImmFin", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS99ImmFin)


            dcS100Rimanenze = New DataColumn("S100Rimanenze", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS100Rimanenze)


            dcS101CrClienti = New DataColumn("S101CrClienti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS101CrClienti)


            dcS102AltriCred = New DataColumn("S102AltriCred", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS102AltriCred)


            dcS103AttFinNoImm = New DataColumn("S103AttFinNoImm", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS103AttFinNoImm)


            dcS104DispLiq = New DataColumn("S104DispLiq", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS104DispLiq)


            dcS105RatRiscAtt = New DataColumn("S105RatRiscAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS105RatRiscAtt)


            ' S106TotAttivo and S115TotPassivo are stored independently. The table neither
            ' compares them nor sums them from S97 to S114.
            dcS106TotAttivo = New DataColumn("S106TotAttivo", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS106TotAttivo)


            dcS107PN = New DataColumn("S107PN", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS107PN)


            dcS108FdoRisc = New DataColumn("S108FdoRisc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS108FdoRisc)


            dcS109TFR = New DataColumn("S109TFR", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS109TFR)


            dcS110DebEntro12 = New DataColumn("S110DebEntro12", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS110DebEntro12)


            dcS111DebOltre12 = New DataColumn("S111DebOltre12", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS111DebOltre12)


            dcS112DebFor = New DataColumn("S112DebFor", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS112DebFor)


            dcS113AltriDeb = New DataColumn("S113AltriDeb", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS113AltriDeb)


            dcS114RatRiscPass = New DataColumn("S114RatRiscPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS114RatRiscPass)


            dcS115TotPassivo = New DataColumn("S115TotPassivo", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS115TotPassivo)


            dcS116Ric = New DataColumn("S116Ric", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS116Ric)


            dcS117_c1CostiDip = New DataColumn("S117_c1CostiDip", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS117_c1CostiDip)


            dcS117_c2Costi = New DataColumn("S117_c2Costi", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS117_c2Costi)


            ' The NumAtti counts in S118 and S119 are Long, unlike the Short Num columns of S24
            ' and S25, so they accept far larger values.
            dcS118_c1NumAtti = New DataColumn("S118_c1NumAtti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS118_c1NumAtti)


            dcS118_c2Minusv = New DataColumn("S118_c2Minusv", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS118_c2Minusv)


            dcS119_c1NumAtti = New DataColumn("S119_c1NumAtti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS119_c1NumAtti)


            dcS119_c2Minusv = New DataColumn("S119_c2Minusv", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS119_c2Minusv)


            dcS119_c3NumAtti = New DataColumn("S119_c3NumAtti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS119_c3NumAtti)


            dcS119_c4Minusv = New DataColumn("S119_c4Minusv", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS119_c4Minusv)


            dcS119_c5Dividendi = New DataColumn("S119_c5Dividendi", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS119_c5Dividendi)


            ' One-character text, like the other single-flag columns.
            dcS120VarCritVal = New DataColumn("S120VarCritVal", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS120VarCritVal.MaxLength = 1
            Me.Columns.Add(dcS120VarCritVal)


            ' S121 to S123 share one layout: an 11-character CodFis, a 20-character IdEst, Short
            ' InvDiretto and TipoStartUp, a one-character Trasparenza, and Long Investimento and
            ' Detrazione.
            dcS121CodFis = New DataColumn("S121CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS121CodFis.MaxLength = 11
            Me.Columns.Add(dcS121CodFis)


            dcS121IdEst = New DataColumn("S121IdEst", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS121IdEst.MaxLength = 20
            Me.Columns.Add(dcS121IdEst)


            dcS121InvDiretto = New DataColumn("S121InvDiretto", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS121InvDiretto)


            dcS121TipoStartUp = New DataColumn("S121TipoStartUp", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS121TipoStartUp)


            dcS121Trasparenza = New DataColumn("S121Trasparenza", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS121Trasparenza.MaxLength = 1
            Me.Columns.Add(dcS121Trasparenza)


            dcS121Investimento = New DataColumn("S121Investimento", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS121Investimento)


            dcS121Detrazione = New DataColumn("S121Detrazione", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS121Detrazione)


            ' Same layout and widths as S121.
            dcS122CodFis = New DataColumn("S122CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS122CodFis.MaxLength = 11
            Me.Columns.Add(dcS122CodFis)


            dcS122IdEst = New DataColumn("S122IdEst", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS122IdEst.MaxLength = 20
            Me.Columns.Add(dcS122IdEst)


            dcS122InvDiretto = New DataColumn("S122InvDiretto", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS122InvDiretto)


            dcS122TipoStartUp = New DataColumn("S122TipoStartUp", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS122TipoStartUp)


            dcS122Trasparenza = New DataColumn("S122Trasparenza", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS122Trasparenza.MaxLength = 1
            Me.Columns.Add(dcS122Trasparenza)


            dcS122Investimento = New DataColumn("S122Investimento", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS122Investimento)


            dcS122Detrazione = New DataColumn("S122Detrazione", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS122Detrazione)


            ' Same layout and widths as S121.
            dcS123CodFis = New DataColumn("S123CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS123CodFis.MaxLength = 11
            Me.Columns.Add(dcS123CodFis)


            dcS123IdEst = New DataColumn("S123IdEst", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS123IdEst.MaxLength = 20
            Me.Columns.Add(dcS123IdEst)


            dcS123InvDiretto = New DataColumn("S123InvDiretto", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS123InvDiretto)


            dcS123TipoStartUp = New DataColumn("S123TipoStartUp", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS123TipoStartUp)


            dcS123Trasparenza = New DataColumn("S123Trasparenza", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS123Trasparenza.MaxLength = 1
            Me.Columns.Add(dcS123Trasparenza)


            dcS123Investimento = New DataColumn("S123Investimento", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS123Investimento)


            dcS123Detrazione = New DataColumn("S123Detrazione", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS123Detrazione)


            dcS124 = New DataColumn("S124", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS124)


            ' S130 to S133 share one layout: a two-character CodZFU, Short PerImp and Dip, Long
            ' ReddZFU and ReddFruito, and an 11-character CodFis. PerImp is Short here but
            ' two-character text in S491 and S492, so copying between them needs an explicit
            ' conversion.
            dcS130CodZFU = New DataColumn("S130CodZFU", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS130CodZFU.MaxLength = 2
            Me.Columns.Add(dcS130CodZFU)


            dcS130PerImp = New DataColumn("S130PerImp", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS130PerImp)


            dcS130Dip = New DataColumn("S130Dip", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS130Dip)


            dcS130ReddZFU = New DataColumn("S130ReddZFU", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS130ReddZFU)


            dcS130ReddFruito = New DataColumn("S130ReddFruito", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS130ReddFruito)


            dcS130CodFis = New DataColumn("S130CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS130CodFis.MaxLength = 11
            Me.Columns.Add(dcS130CodFis)


            dcS131CodZFU = New DataColumn("S131CodZFU", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS131CodZFU.MaxLength = 2
            Me.Columns.Add(dcS131CodZFU)


            dcS131PerImp = New DataColumn("S131PerImp", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS131PerImp)


            dcS131Dip = New DataColumn("S131Dip", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS131Dip)


            dcS131ReddZFU = New DataColumn("S131ReddZFU", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS131ReddZFU)


            dcS131ReddFruito = New DataColumn("S131ReddFruito", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS131ReddFruito)


            dcS131CodFis = New DataColumn("S131CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS131CodFis.MaxLength = 11
            Me.Columns.Add(dcS131CodFis)


            dcS132CodZFU = New DataColumn("S132CodZFU", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS132CodZFU.MaxLength = 2
            Me.Columns.Add(dcS132CodZFU)


            dcS132PerImp = New DataColumn("S132PerImp", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS132PerImp)


            dcS132Dip = New DataColumn("S132Dip", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS132Dip)


            dcS132ReddZFU = New DataColumn("S132ReddZFU", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS132ReddZFU)


            dcS132ReddFruito = New DataColumn("S132ReddFruito", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS132ReddFruito)


            dcS132CodFis = New DataColumn("S132CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS132CodFis.MaxLength = 11
            Me.Columns.Add(dcS132CodFis)


            dcS133CodZFU = New DataColumn("S133CodZFU", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS133CodZFU.MaxLength = 2
            Me.Columns.Add(dcS133CodZFU)


            dcS133PerImp = New DataColumn("S133PerImp", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS133PerImp)


            dcS133Dip = New DataColumn("S133Dip", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS133Dip)


            dcS133ReddZFU = New DataColumn("S133ReddZFU", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS133ReddZFU)


            dcS133ReddFruito = New DataColumn("S133ReddFruito", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS133ReddFruito)


            dcS133CodFis = New DataColumn("S133CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS133CodFis.MaxLength = 11
            Me.Columns.Add(dcS133CodFis)


            ' Every S134 column name ends in _Z except S134PerdRE. Code that builds these names
            ' from a pattern has to treat that one separately.
            dcS134ReddEsRF_Z = New DataColumn("S134ReddEsRF_Z", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS134ReddEsRF_Z)


            dcS134ReddEsRG_Z = New DataColumn("S134ReddEsRG_Z", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS134ReddEsRG_Z)


            dcS134ReddEsRH_Z = New DataColumn("S134ReddEsRH_Z", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS134ReddEsRH_Z)


            dcS134ReddEsRE_Z = New DataColumn("S134ReddEsRE_Z", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS134ReddEsRE_Z)


            dcS134PerdRF_Z = New DataColumn("S134PerdRF_Z", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS134PerdRF_Z)


            dcS134PerdRG_Z = New DataColumn("S134PerdRG_Z", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS134PerdRG_Z)


            dcS134PerdRH_Z = New DataColumn("S134PerdRH_Z", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS134PerdRH_Z)


            dcS134PerdRE = New DataColumn("S134PerdRE", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS134PerdRE)


            dcS134PerdRHDiCuiIll_Z = New DataColumn("S134PerdRHDiCuiIll_Z", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS134PerdRHDiCuiIll_Z)


            ' S135_Ent_A to S135_Ent_E and S135_Cont_A and S135_Cont_B are one-character texts.
            dcS135_Ent_A = New DataColumn("S135_Ent_A", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_Ent_A.MaxLength = 1
            Me.Columns.Add(dcS135_Ent_A)


            dcS135_Ent_B = New DataColumn("S135_Ent_B", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_Ent_B.MaxLength = 1
            Me.Columns.Add(dcS135_Ent_B)


            dcS135_Ent_C = New DataColumn("S135_Ent_C", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_Ent_C.MaxLength = 1
            Me.Columns.Add(dcS135_Ent_C)


            dcS135_Ent_D = New DataColumn("S135_Ent_D", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_Ent_D.MaxLength = 1
            Me.Columns.Add(dcS135_Ent_D)


            dcS135_Ent_E = New DataColumn("S135_Ent_E", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_Ent_E.MaxLength = 1
            Me.Columns.Add(dcS135_Ent_E)


            dcS135_Cont_A = New DataColumn("S135_Cont_A", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_Cont_A.MaxLength = 1
            Me.Columns.Add(dcS135_Cont_A)


            dcS135_Cont_B = New DataColumn("S135_Cont_B", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_Cont_B.MaxLength = 1
            Me.Columns.Add(dcS135_Cont_B)


            ' S135_c1 to c4 and S135_c5 to c8 are two groups with matching widths: 60, 20, then
            ' ComLeg 28, ProLeg 2, IndLeg 30, then 3. ComLeg has the same width as S47_Com.
            dcS135_c1 = New DataColumn("S135_c1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c1.MaxLength = 60
            Me.Columns.Add(dcS135_c1)


            dcS135_c2 = New DataColumn("S135_c2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c2.MaxLength = 20
            Me.Columns.Add(dcS135_c2)


            dcS135_c3_ComLeg = New DataColumn("S135_c3_ComLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c3_ComLeg.MaxLength = 28
            Me.Columns.Add(dcS135_c3_ComLeg)


            dcS135_c3_ProLeg = New DataColumn("S135_c3_ProLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c3_ProLeg.MaxLength = 2
            Me.Columns.Add(dcS135_c3_ProLeg)


            dcS135_c3_IndLeg = New DataColumn("S135_c3_IndLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c3_IndLeg.MaxLength = 30
            Me.Columns.Add(dcS135_c3_IndLeg)


            dcS135_c4 = New DataColumn("S135_c4", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c4.MaxLength = 3
            Me.Columns.Add(dcS135_c4)


            dcS135_c5 = New DataColumn("S135_c5", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c5.MaxLength = 60
            Me.Columns.Add(dcS135_c5)


            dcS135_c6 = New DataColumn("S135_c6", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c6.MaxLength = 20
            Me.Columns.Add(dcS135_c6)


            dcS135_c7_ComLeg = New DataColumn("S135_c7_ComLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c7_ComLeg.MaxLength = 28
            Me.Columns.Add(dcS135_c7_ComLeg)


            dcS135_c7_ProLeg = New DataColumn("S135_c7_ProLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c7_ProLeg.MaxLength = 2
            Me.Columns.Add(dcS135_c7_ProLeg)


            dcS135_c7_IndLeg = New DataColumn("S135_c7_IndLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c7_IndLeg.MaxLength = 30
            Me.Columns.Add(dcS135_c7_IndLeg)


            dcS135_c8 = New DataColumn("S135_c8", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c8.MaxLength = 3
            Me.Columns.Add(dcS135_c8)


            dcS135_c9 = New DataColumn("S135_c9", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS135_c9.MaxLength = 1
            Me.Columns.Add(dcS135_c9)


            dcS136 = New DataColumn("S136", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS136.MaxLength = 1
            Me.Columns.Add(dcS136)


            ' Section S401 holds a single entry. Bridator reference parts Anno, Numero, Articolo,
            ' Comma_Num and Comma_Let are text, while Estensione and Comma_Est are Short.
            dcS401CodAiuto = New DataColumn("S401CodAiuto", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401CodAiuto.MaxLength = 3
            Me.Columns.Add(dcS401CodAiuto)


            dcS401Quadro = New DataColumn("S401Quadro", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401Quadro)


            dcS401TipoNorma = New DataColumn("S401TipoNorma", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401TipoNorma)


            ' Four-character text, not a number, so arithmetic or range checks on it need a
            ' conversion first. An empty string is also accepted.
            dcS401Anno = New DataColumn("S401Anno", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401Anno.MaxLength = 4
            Me.Columns.Add(dcS401Anno)


            dcS401Numero = New DataColumn("S401Numero", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401Numero.MaxLength = 5
            Me.Columns.Add(dcS401Numero)


            dcS401Articolo = New DataColumn("S401Articolo", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401Articolo.MaxLength = 5
            Me.Columns.Add(dcS401Articolo)


            dcS401Estensione = New DataColumn("S401Estensione", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401Estensione)


            dcS401Comma_Num = New DataColumn("S401Comma_Num", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401Comma_Num.MaxLength = 5
            Me.Columns.Add(dcS401Comma_Num)


            dcS401Comma_Est = New DataColumn("S401Comma_Est", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401Comma_Est)


            dcS401Comma_Let = New DataColumn("S401Comma_Let", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401Comma_Let.MaxLength = 5
            Me.Columns.Add(dcS401Comma_Let)


            dcS401CodCar = New DataColumn("S401CodCar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401CodCar.MaxLength = 20
            Me.Columns.Add(dcS401CodCar)


            dcS401CodForGiu = New DataColumn("S401CodForGiu", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401CodForGiu.MaxLength = 2
            Me.Columns.Add(dcS401CodForGiu)


            dcS401DimImpresa = New DataColumn("S401DimImpresa", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401DimImpresa)


            dcS401CodAtt = New DataColumn("S401CodAtt", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401CodAtt.MaxLength = 6
            Me.Columns.Add(dcS401CodAtt)


            dcS401Settore = New DataColumn("S401Settore", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401Settore)


            dcS401TipoSIEG = New DataColumn("S401TipoSIEG", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401TipoSIEG)


            dcS401Importo = New DataColumn("S401Importo", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401Importo)


            ' S401DataIni and S401DataFin are eight-character texts. Nothing checks that DataIni
            ' comes before DataFin, and comparing them as strings only orders them correctly if
            ' both use the same fixed-width format.
            dcS401DataIni = New DataColumn("S401DataIni", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401DataIni.MaxLength = 8
            Me.Columns.Add(dcS401DataIni)


            dcS401DataFin = New DataColumn("S401DataFin", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401DataFin.MaxLength = 8
            Me.Columns.Add(dcS401DataFin)


            dcS401CodRegProg = New DataColumn("S401CodRegProg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401CodRegProg.MaxLength = 2
            Me.Columns.Add(dcS401CodRegProg)


            dcS401CodCom = New DataColumn("S401CodCom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS401CodCom.MaxLength = 4
            Me.Columns.Add(dcS401CodCom)


            dcS401Obbiettivo = New DataColumn("S401Obbiettivo", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401Obbiettivo)


            dcS401TipologiaCosti = New DataColumn("S401TipologiaCosti", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401TipologiaCosti)


            dcS401CostiAgev = New DataColumn("S401CostiAgev", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401CostiAgev)


            ' The only Decimal column in the table and the only one that keeps a fractional part.
            ' Values multiplied into the Long amount columns lose that fraction when stored there.
            dcS401IntAiuto = New DataColumn("S401IntAiuto", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401IntAiuto)


            dcS401ImpAiutoSpet = New DataColumn("S401ImpAiutoSpet", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS401ImpAiutoSpet)


            dcS402Ass_ImprUnica = New DataColumn("S402Ass_ImprUnica", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS402Ass_ImprUnica.MaxLength = 1
            Me.Columns.Add(dcS402Ass_ImprUnica)


            ' S402ParIva1 to S402ParIva6 are six fixed slots of 11 characters each. A seventh
            ' value has no column, and unfilled slots stay DBNull.
            dcS402ParIva1 = New DataColumn("S402ParIva1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS402ParIva1.MaxLength = 11
            Me.Columns.Add(dcS402ParIva1)


            dcS402ParIva2 = New DataColumn("S402ParIva2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS402ParIva2.MaxLength = 11
            Me.Columns.Add(dcS402ParIva2)


            dcS402ParIva3 = New DataColumn("S402ParIva3", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS402ParIva3.MaxLength = 11
            Me.Columns.Add(dcS402ParIva3)


            dcS402ParIva4 = New DataColumn("S402ParIva4", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS402ParIva4.MaxLength = 11
            Me.Columns.Add(dcS402ParIva4)


            dcS402ParIva5 = New DataColumn("S402ParIva5", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS402ParIva5.MaxLength = 11
            Me.Columns.Add(dcS402ParIva5)


            dcS402ParIva6 = New DataColumn("S402ParIva6", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS402ParIva6.MaxLength = 11
            Me.Columns.Add(dcS402ParIva6)


            ' S410Codice is Short and S410Importo is Long.
            dcS410Codice = New DataColumn("S410Codice", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS410Codice)


            dcS410Importo = New DataColumn("S410Importo", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS410Importo)


            dcS411c1 = New DataColumn("S411c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS411c1)


            dcS411c2 = New DataColumn("S411c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS411c2)


            dcS411c3 = New DataColumn("S411c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS411c3)


            ' S411 is stored separately from S411c1 to S411c3. The table does not sum them into
            ' it.
            dcS411 = New DataColumn("S411", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS411)


            ' S490 is 20-character text, while the S493 columns that follow are Long.
            dcS490 = New DataColumn("S490", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS490.MaxLength = 20
            Me.Columns.Add(dcS490)


            dcS493c1 = New DataColumn("S493c1", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS493c1)


            dcS493c2 = New DataColumn("S493c2", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS493c2)


            dcS493c3 = New DataColumn("S493c3", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS493c3)


            ' S530 to S532 share one layout: five Long cost amounts, a 16-character CodFisForn and
            ' a one-character Comma10b.
            dcS530Beni = New DataColumn("S530Beni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS530Beni)


            dcS530Personale = New DataColumn("S530Personale", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS530Personale)


            dcS530Ammortamenti = New DataColumn("S530Ammortamenti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS530Ammortamenti)


            dcS530AltriCosti = New DataColumn("S530AltriCosti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS530AltriCosti)


            dcS530CostiExtra = New DataColumn("S530CostiExtra", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS530CostiExtra)


            dcS530CodFisForn = New DataColumn("S530CodFisForn", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS530CodFisForn.MaxLength = 16
            Me.Columns.Add(dcS530CodFisForn)


            dcS530Comma10b = New DataColumn("S530Comma10b", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS530Comma10b.MaxLength = 1
            Me.Columns.Add(dcS530Comma10b)


            dcS531Beni = New DataColumn("S531Beni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS531Beni)


            dcS531Personale = New DataColumn("S531Personale", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS531Personale)


            dcS531Ammortamenti = New DataColumn("S531Ammortamenti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS531Ammortamenti)


            dcS531AltriCosti = New DataColumn("S531AltriCosti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS531AltriCosti)


            dcS531CostiExtra = New DataColumn("S531CostiExtra", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS531CostiExtra)


            dcS531CodFisForn = New DataColumn("S531CodFisForn", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS531CodFisForn.MaxLength = 16
            Me.Columns.Add(dcS531CodFisForn)


            dcS531Comma10b = New DataColumn("S531Comma10b", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS531Comma10b.MaxLength = 1
            Me.Columns.Add(dcS531Comma10b)


            dcS532Beni = New DataColumn("S532Beni", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS532Beni)


            dcS532Personale = New DataColumn("S532Personale", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS532Personale)


            dcS532Ammortamenti = New DataColumn("S532Ammortamenti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS532Ammortamenti)


            dcS532AltriCosti = New DataColumn("S532AltriCosti", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS532AltriCosti)


            dcS532CostiExtra = New DataColumn("S532CostiExtra", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS532CostiExtra)


            dcS532CodFisForn = New DataColumn("S532CodFisForn", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS532CodFisForn.MaxLength = 16
            Me.Columns.Add(dcS532CodFisForn)


            dcS532Comma10b = New DataColumn("S532Comma10b", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS532Comma10b.MaxLength = 1
            Me.Columns.Add(dcS532Comma10b)


            ' S491 and S492 are added after S532, so their ordinals come after the S53x columns
            ' rather than next to S490 and S493. PerImp here is two-character text, not Short as
            ' in S130 to S133.
            dcS491CodZES = New DataColumn("S491CodZES", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS491CodZES.MaxLength = 2
            Me.Columns.Add(dcS491CodZES)


            dcS491PerImp = New DataColumn("S491PerImp", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS491PerImp.MaxLength = 2
            Me.Columns.Add(dcS491PerImp)


            dcS491Reddito = New DataColumn("S491Reddito", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS491Reddito)


            dcS492CodZES = New DataColumn("S492CodZES", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS492CodZES.MaxLength = 2
            Me.Columns.Add(dcS492CodZES)


            dcS492PerImp = New DataColumn("S492PerImp", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS492PerImp.MaxLength = 2
            Me.Columns.Add(dcS492PerImp)


            dcS492Reddito = New DataColumn("S492Reddito", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS492Reddito)


            ' Added after the S49x columns, far from the other S44DedAce columns in ordinal order.
            dcS44DedAceCredDaRest = New DataColumn("S44DedAceCredDaRest", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS44DedAceCredDaRest)


            ' Like S44DedAceCredDaRest, this S45 column sits at the end of the ordinal order
            ' rather than next to the rest of S45.
            dcS45RecACEInn = New DataColumn("S45RecACEInn", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcS45RecACEInn)


            ' Eleven characters, the same width as S45CodFis.
            dcS45ParIva = New DataColumn("S45ParIva", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS45ParIva.MaxLength = 11
            Me.Columns.Add(dcS45ParIva)


            ' Filled by the table itself: with seed 1 and step 1, the first row added gets 1, the
            ' next 2, and so on. A number used by a row that is later removed is not handed out
            ' again. This column is not part of the unique constraint below, so if values are
            ' assigned explicitly the table does not stop two rows from sharing one.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            ' A row cannot hold DBNull here. New rows get a value from the auto-increment, so only
            ' an explicit DBNull assignment fails.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)


            ' Sys_ProcessId and Sys_UserNumber are declared as plain Integer columns. Both are key
            ' columns of the constraint below, though, so every row needs a value in each.
            dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSys_ProcessId)


            dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSys_UserNumber)


            ' Added after every Columns.Add call because a constraint can only cover columns that
            ' already belong to this table; moved above them, it would throw. The final True makes
            ' this the primary key, so the table's PrimaryKey becomes these five columns and none
            ' of them accepts DBNull. Only one primary key is allowed per table, so adding another
            ' constraint with isPrimaryKey True fails. Uniqueness is checked over the five columns
            ' together, not on each column alone. The same ChiavePadre, ChiaveCustom and ChiaveMov
            ' may therefore appear once for each Sys_ProcessId and Sys_UserNumber pair. For
            ' example, "0001", "A01", "0001" with process 10 and user 3, and the same three values
            ' with process 11 and user 3, are two valid rows. A second row with process 10 and
            ' user 3 throws ConstraintException. The string parts are compared using the table's
            ' CaseSensitive setting, which is False unless the table or bridator DataSet sets it, so
            ' "a01" and "A01" count as the same key.
            Constraints.Add(New UniqueConstraint("Uqc750_184",
                                                 New DataColumn() {dcChiavePadre,
                                                                   dcChiaveCustom,
                                                                   dcChiaveMov,
                                                                   dcSys_ProcessId,
                                                                   dcSys_UserNumber}, True))

        End Sub

    End Class

End Class
