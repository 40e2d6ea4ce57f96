Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Xml.Serialization
Imports System.Data.SqlTypes
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data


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

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_184DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Each accessor in this table returns the DataColumn object held in the matching
        ''' dc-prefixed field. It is the same instance the table uses, not a copy. Setting Caption,
        ''' DefaultValue, AllowDBNull, MaxLength or Expression on the returned column changes the
        ''' schema for every row of this table.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                ' This reads the field directly and does no lookup in the Columns collection by
                ' name. Renaming the column's ColumnName does not affect this accessor, and no
                ' exception is raised here. If the field has not been assigned, the getter returns
                ' Nothing, and the failure shows up later at the caller that dereferences it.
                Return Me.dcFLAG
            End Get
        End Property

        ''' <summary>
        ''' The accessors are ReadOnly, so callers can change a column's settings but cannot swap in
        ''' another column. Replacing a column would have to go through the field itself, and this
        ''' accessor would then return the new object.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        ''' <summary>
        ''' Every accessor follows the same naming rule: the field name without the dc prefix,
        ''' followed by Column. A new column needs both a field and an accessor named this way so
        ''' the persistence layer can reach it by name. Renaming an accessor breaks every caller
        ''' that binds to the old name.
        ''' </summary>
        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property

        ''' <summary>
        ''' The section columns start here. Each name begins with S and a section number, sometimes
        ''' followed by a suffix. The number alone does not identify a column, because several
        ''' sections expose more than one column.
        ''' </summary>
        Public ReadOnly Property S1QuaRifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS1QuaRif
            End Get
        End Property

        ''' <summary>
        ''' Sections S2, S3 and S4 each expose four columns, c1 to c4, with the same suffixes. Code
        ''' that walks c1 to c4 for one of these sections can be reused for the other two only while
        ''' all three keep this shape.
        ''' </summary>
        Public ReadOnly Property S2c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS2c1
            End Get
        End Property

        Public ReadOnly Property S2c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS2c2
            End Get
        End Property

        Public ReadOnly Property S2c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS2c3
            End Get
        End Property

        Public ReadOnly Property S2c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS2c4
            End Get
        End Property

        Public ReadOnly Property S3c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS3c1
            End Get
        End Property

        Public ReadOnly Property S3c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS3c2
            End Get
        End Property

        Public ReadOnly Property S3c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS3c3
            End Get
        End Property

        Public ReadOnly Property S3c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS3c4
            End Get
        End Property

        Public ReadOnly Property S4c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS4c1
            End Get
        End Property

        Public ReadOnly Property S4c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS4c2
            End Get
        End Property

        Public ReadOnly Property S4c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS4c3
            End Get
        End Property

        Public ReadOnly Property S4c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS4c4
            End Get
        End Property

        Public ReadOnly Property S5PerdLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS5PerdLim
            End Get
        End Property

        Public ReadOnly Property S6PerdPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS6PerdPiena
            End Get
        End Property

        ''' <summary>
        ''' S7 and S8 each expose _c1 and _c2 suffixes. Here the suffix is joined to a named part
        ''' with an underscore, unlike the plain c1 form used in S2 to S4.
        ''' </summary>
        Public ReadOnly Property S7PlusvRat_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS7PlusvRat_c1
            End Get
        End Property

        Public ReadOnly Property S7PlusvRat_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS7PlusvRat_c2
            End Get
        End Property

        Public ReadOnly Property S8QuotaPlusv_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS8QuotaPlusv_c1
            End Get
        End Property

        Public ReadOnly Property S8QuotaPlusv_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS8QuotaPlusv_c2
            End Get
        End Property

        ''' <summary>
        ''' S9 exposes only _c1 and S10 exposes only _c2. Neither section has the other suffix in
        ''' this table, so code that pairs c1 with c2 must not assume both exist for these numbers.
        ''' </summary>
        Public ReadOnly Property S9ContrRat_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS9ContrRat_c1
            End Get
        End Property

        Public ReadOnly Property S10QuotaContr_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS10QuotaContr_c2
            End Get
        End Property

        ''' <summary>
        ''' All seven S11 accessors use a named suffix after an underscore, not a positional
        ''' c-number.
        ''' </summary>
        Public ReadOnly Property S11_ImpegnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_Impegno
            End Get
        End Property

        Public ReadOnly Property S11_EsclusioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_Esclusione
            End Get
        End Property

        Public ReadOnly Property S11_CausaDisapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_CausaDisap
            End Get
        End Property

        Public ReadOnly Property S11_SocNonOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_SocNonOp
            End Get
        End Property

        Public ReadOnly Property S11_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_Irap
            End Get
        End Property

        Public ReadOnly Property S11_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_IVA
            End Get
        End Property

        Public ReadOnly Property S11_CasiParColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_CasiPar
            End Get
        End Property

        ''' <summary>
        ''' Sections S12 to S17 expose only c1 and c4, with no c2 or c3. A loop that builds names c1
        ''' to c4, as for S2 to S4, would ask for accessors that do not exist here.
        ''' </summary>
        Public ReadOnly Property S12_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS12_c1
            End Get
        End Property

        Public ReadOnly Property S12_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS12_c4
            End Get
        End Property

        Public ReadOnly Property S13_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS13_c1
            End Get
        End Property

        Public ReadOnly Property S13_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS13_c4
            End Get
        End Property

        Public ReadOnly Property S14_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS14_c1
            End Get
        End Property

        Public ReadOnly Property S14_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS14_c4
            End Get
        End Property

        Public ReadOnly Property S15_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS15_c1
            End Get
        End Property

        Public ReadOnly Property S15_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS15_c4
            End Get
        End Property

        Public ReadOnly Property S16_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS16_c1
            End Get
        End Property

        Public ReadOnly Property S16_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS16_c4
            End Get
        End Property

        Public ReadOnly Property S17_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS17_c1
            End Get
        End Property

        Public ReadOnly Property S17_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS17_c4
            End Get
        End Property

        ''' <summary>
        ''' S18 exposes c2, c3 and c5 only. It has no c1 or c4, unlike bridator neighbours S17 and S19.
        ''' </summary>
        Public ReadOnly Property S18_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS18_c2
            End Get
        End Property

        Public ReadOnly Property S18_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS18_c3
            End Get
        End Property

        Public ReadOnly Property S18_c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS18_c5
            End Get
        End Property

        ''' <summary>
        ''' S19 has the full c1 to c4 set again, with underscore-joined suffixes. S2 to S4 have the
        ''' same positions but join the suffix without an underscore, so names built from a pattern
        ''' must allow for both forms.
        ''' </summary>
        Public ReadOnly Property S19_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS19_c1
            End Get
        End Property

        Public ReadOnly Property S19_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS19_c2
            End Get
        End Property

        Public ReadOnly Property S19_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS19_c3
            End Get
        End Property

        Public ReadOnly Property S19_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS19_c4
            End Get
        End Property

        ''' <summary>
        ''' S20 is a single column with no suffix. The same holds for S40 and for each section from
        ''' S79 on, except S98.
        ''' </summary>
        Public ReadOnly Property S20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS20
            End Get
        End Property

        ''' <summary>
        ''' S21 and S22 expose the same four suffixes in the same order. Any change to one group's
        ''' columns has to be mirrored in the other, or code that handles both groups the same way
        ''' will miss a column.
        ''' </summary>
        Public ReadOnly Property S21_CodFisContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS21_CodFisCont
            End Get
        End Property

        Public ReadOnly Property S21_Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS21_Denom1
            End Get
        End Property

        Public ReadOnly Property S21_SoggNoResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS21_SoggNoRes
            End Get
        End Property

        Public ReadOnly Property S21_R1_UtDistrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS21_R1_UtDistr
            End Get
        End Property

        Public ReadOnly Property S22_CodFisContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS22_CodFisCont
            End Get
        End Property

        Public ReadOnly Property S22_Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS22_Denom1
            End Get
        End Property

        Public ReadOnly Property S22_SoggNoResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS22_SoggNoRes
            End Get
        End Property

        Public ReadOnly Property S22_R1_UtDistrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS22_R1_UtDistr
            End Get
        End Property

        ''' <summary>
        ''' S24 and S25 alternate suffixes: positions 1 and 3 end in Num, and positions 2 and 4 end
        ''' in Imp. The position number and the suffix must both match for a name lookup to succeed.
        ''' </summary>
        Public ReadOnly Property S24_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS24_c1Num
            End Get
        End Property

        Public ReadOnly Property S24_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS24_c2Imp
            End Get
        End Property

        Public ReadOnly Property S24_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS24_c3Num
            End Get
        End Property

        Public ReadOnly Property S24_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS24_c4Imp
            End Get
        End Property

        Public ReadOnly Property S25_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS25_c1Num
            End Get
        End Property

        Public ReadOnly Property S25_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS25_c2Imp
            End Get
        End Property

        Public ReadOnly Property S25_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS25_c3Num
            End Get
        End Property

        Public ReadOnly Property S25_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS25_c4Imp
            End Get
        End Property

        ''' <summary>
        ''' S26 is a single column with a compound suffix. Between S22 and S24 the section numbers
        ''' skip S23, so names built from a running counter must skip that number.
        ''' </summary>
        Public ReadOnly Property S26SpNewCostResiduoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS26SpNewCostResiduo
            End Get
        End Property

        ''' <summary>
        ''' Sections S27 to S36 each repeat the same five suffixes in the same order: VoceBilancio,
        ''' ValIni, Incr, Decr, ValFin. That makes ten groups of five, fifty columns in all. A
        ''' change to the shape of one group has to be applied to all ten, or code that handles them
        ''' the same way will miss a column.
        ''' </summary>
        Public ReadOnly Property S27VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S27ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27ValIni
            End Get
        End Property

        Public ReadOnly Property S27IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27Incr
            End Get
        End Property

        Public ReadOnly Property S27DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27Decr
            End Get
        End Property

        Public ReadOnly Property S27ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27ValFin
            End Get
        End Property

        ''' <summary>
        ''' This group has the same shape as S27. Only the section number differs.
        ''' </summary>
        Public ReadOnly Property S28VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S28ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28ValIni
            End Get
        End Property

        Public ReadOnly Property S28IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28Incr
            End Get
        End Property

        Public ReadOnly Property S28DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28Decr
            End Get
        End Property

        Public ReadOnly Property S28ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28ValFin
            End Get
        End Property

        Public ReadOnly Property S29VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S29ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29ValIni
            End Get
        End Property

        Public ReadOnly Property S29IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29Incr
            End Get
        End Property

        Public ReadOnly Property S29DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29Decr
            End Get
        End Property

        Public ReadOnly Property S29ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29ValFin
            End Get
        End Property

        Public ReadOnly Property S30VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S30ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30ValIni
            End Get
        End Property

        Public ReadOnly Property S30IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30Incr
            End Get
        End Property

        Public ReadOnly Property S30DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30Decr
            End Get
        End Property

        Public ReadOnly Property S30ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30ValFin
            End Get
        End Property

        Public ReadOnly Property S31VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S31ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31ValIni
            End Get
        End Property

        Public ReadOnly Property S31IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31Incr
            End Get
        End Property

        Public ReadOnly Property S31DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31Decr
            End Get
        End Property

        Public ReadOnly Property S31ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31ValFin
            End Get
        End Property

        Public ReadOnly Property S32VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S32ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32ValIni
            End Get
        End Property

        Public ReadOnly Property S32IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32Incr
            End Get
        End Property

        Public ReadOnly Property S32DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32Decr
            End Get
        End Property

        Public ReadOnly Property S32ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32ValFin
            End Get
        End Property

        ''' <summary>
        ''' This group has the same shape as S27 and the other groups up to S36.
        ''' </summary>
        Public ReadOnly Property S33VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S33ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33ValIni
            End Get
        End Property

        Public ReadOnly Property S33IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33Incr
            End Get
        End Property

        Public ReadOnly Property S33DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33Decr
            End Get
        End Property

        Public ReadOnly Property S33ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33ValFin
            End Get
        End Property

        Public ReadOnly Property S34VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S34ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34ValIni
            End Get
        End Property

        Public ReadOnly Property S34IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34Incr
            End Get
        End Property

        Public ReadOnly Property S34DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34Decr
            End Get
        End Property

        Public ReadOnly Property S34ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34ValFin
            End Get
        End Property

        Public ReadOnly Property S35VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S35ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35ValIni
            End Get
        End Property

        Public ReadOnly Property S35IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35Incr
            End Get
        End Property

        Public ReadOnly Property S35DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35Decr
            End Get
        End Property

        Public ReadOnly Property S35ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35ValFin
            End Get
        End Property

        Public ReadOnly Property S36VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S36ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36ValIni
            End Get
        End Property

        Public ReadOnly Property S36IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36Incr
            End Get
        End Property

        Public ReadOnly Property S36DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36Decr
            End Get
        End Property

        Public ReadOnly Property S36ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36ValFin
            End Get
        End Property

        ''' <summary>
        ''' The section numbers jump from S36 to S40. Code that builds accessor names from a running
        ''' number must skip S37 to S39, or it will ask for accessors that do not exist.
        ''' </summary>
        Public ReadOnly Property S40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS40
            End Get
        End Property

        ''' <summary>
        ''' S41 exposes two named columns, and S43 uses underscore-joined names. The two sections do
        ''' not follow the same naming pattern.
        ''' </summary>
        Public ReadOnly Property S41CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS41CodFis
            End Get
        End Property

        Public ReadOnly Property S41RitenuteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS41Ritenute
            End Get
        End Property

        ''' <summary>
        ''' S42 combines a position and a name in each suffix, c1 to c6. Both parts have to match
        ''' exactly for a name-based lookup to succeed.
        ''' </summary>
        Public ReadOnly Property S42_c1TipoContrAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c1TipoContrA
            End Get
        End Property

        Public ReadOnly Property S42_c2TipoContrBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c2TipoContrB
            End Get
        End Property

        Public ReadOnly Property S42_c3TipoContrCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c3TipoContrC
            End Get
        End Property

        Public ReadOnly Property S42_c4PossDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c4PossDoc
            End Get
        End Property

        Public ReadOnly Property S42_c5CompPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c5CompPos
            End Get
        End Property

        Public ReadOnly Property S42_c6CompNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c6CompNeg
            End Get
        End Property

        Public ReadOnly Property S43_CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS43_CodFis
            End Get
        End Property

        Public ReadOnly Property S43_FisEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS43_FisEst
            End Get
        End Property

        Public ReadOnly Property S43_Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS43_Denom1
            End Get
        End Property

        Public ReadOnly Property S43_CodRappColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS43_CodRapp
            End Get
        End Property

        ''' <summary>
        ''' The ten S44 accessors all share the DedAce prefix, each followed by a distinct final
        ''' word. None of them has a positional c-number.
        ''' </summary>
        Public ReadOnly Property S44DedAceSpettanteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceSpettante
            End Get
        End Property

        Public ReadOnly Property S44DedAceResPrecDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceResPrecDich
            End Get
        End Property

        Public ReadOnly Property S44DedAceRicevutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceRicevuto
            End Get
        End Property

        Public ReadOnly Property S44DedAceCompensatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceCompensato
            End Get
        End Property

        Public ReadOnly Property S44DedAceAttribuitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceAttribuito
            End Get
        End Property

        Public ReadOnly Property S44DedAceCedutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceCeduto
            End Get
        End Property

        Public ReadOnly Property S44DedAceRimborsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceRimborso
            End Get
        End Property

        Public ReadOnly Property S44DedAceTraspConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceTraspCons
            End Get
        End Property

        Public ReadOnly Property S44DedAceResiduoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceResiduo
            End Get
        End Property

        Public ReadOnly Property S44DedAceRiversatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceRiversato
            End Get
        End Property

        ''' <summary>
        ''' S45 mixes named suffixes with two positional ones, c10 and c14. The positional ones do
        ''' not form a run; no c11 to c13 accessor exists for S45.
        ''' </summary>
        Public ReadOnly Property S45IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Incr
            End Get
        End Property

        Public ReadOnly Property S45DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Decr
            End Get
        End Property

        Public ReadOnly Property S45RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Rid
            End Get
        End Property

        Public ReadOnly Property S45DiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Diff
            End Get
        End Property

        Public ReadOnly Property S45PatrNettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45PatrNetto
            End Get
        End Property

        Public ReadOnly Property S45MinImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45MinImp
            End Get
        End Property

        Public ReadOnly Property S45RendColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Rend
            End Get
        End Property

        Public ReadOnly Property S45CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45CodFis
            End Get
        End Property

        Public ReadOnly Property S45RendAttrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45RendAttr
            End Get
        End Property

        Public ReadOnly Property S45c10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45c10
            End Get
        End Property

        Public ReadOnly Property S45RendTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45RendTot
            End Get
        End Property

        Public ReadOnly Property S45EccCreIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45EccCreIrap
            End Get
        End Property

        Public ReadOnly Property S45EccAttrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45EccAttr
            End Get
        End Property

        Public ReadOnly Property S45c14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45c14
            End Get
        End Property

        ''' <summary>
        ''' S46 runs from c1 to c11 with no gaps. It is the only section here with more than six
        ''' consecutive positional columns.
        ''' </summary>
        Public ReadOnly Property S46c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c1
            End Get
        End Property

        Public ReadOnly Property S46c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c2
            End Get
        End Property

        Public ReadOnly Property S46c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c3
            End Get
        End Property

        Public ReadOnly Property S46c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c4
            End Get
        End Property

        Public ReadOnly Property S46c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c5
            End Get
        End Property

        Public ReadOnly Property S46c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c6
            End Get
        End Property

        Public ReadOnly Property S46c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c7
            End Get
        End Property

        Public ReadOnly Property S46c8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c8
            End Get
        End Property

        Public ReadOnly Property S46c9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c9
            End Get
        End Property

        Public ReadOnly Property S46c10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c10
            End Get
        End Property

        Public ReadOnly Property S46c11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c11
            End Get
        End Property

        ''' <summary>
        ''' The nine S47 accessors use underscore-joined named suffixes and no positional numbers.
        ''' </summary>
        Public ReadOnly Property S47_AbbonamentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Abbonamento
            End Get
        End Property

        Public ReadOnly Property S47_NumAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_NumAbb
            End Get
        End Property

        Public ReadOnly Property S47_ComColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Com
            End Get
        End Property

        Public ReadOnly Property S47_ProColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Pro
            End Get
        End Property

        Public ReadOnly Property S47_CodComColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_CodCom
            End Get
        End Property

        Public ReadOnly Property S47_FrazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Frazione
            End Get
        End Property

        Public ReadOnly Property S47_CapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Cap
            End Get
        End Property

        Public ReadOnly Property S47_CategColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Categ
            End Get
        End Property

        Public ReadOnly Property S47_DataVerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_DataVer
            End Get
        End Property

        ''' <summary>
        ''' Sections S48 to S53 use an uppercase C in C1 and C2, where most other sections use a
        ''' lowercase c. VB identifiers ignore case, but Type.GetProperty without
        ''' BindingFlags.IgnoreCase does not, so names built as strings must use the exact case.
        ''' </summary>
        Public ReadOnly Property S48CR_AmmCompC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS48CR_AmmCompC1
            End Get
        End Property

        Public ReadOnly Property S48CR_AmmCompC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS48CR_AmmCompC2
            End Get
        End Property

        Public ReadOnly Property S49CR_PerditeC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS49CR_PerditeC1
            End Get
        End Property

        Public ReadOnly Property S49CR_PerditeC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS49CR_PerditeC2
            End Get
        End Property

        ''' <summary>
        ''' S50 exposes only C2. There is no C1 accessor for S50, unlike S48, S49 and S51 to S53.
        ''' </summary>
        Public ReadOnly Property S50CR_DifferC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS50CR_DifferC2
            End Get
        End Property

        Public ReadOnly Property S51CR_SvalC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS51CR_SvalC1
            End Get
        End Property

        Public ReadOnly Property S51CR_SvalC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS51CR_SvalC2
            End Get
        End Property

        Public ReadOnly Property S52CR_RisFinC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS52CR_RisFinC1
            End Get
        End Property

        Public ReadOnly Property S52CR_RisFinC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS52CR_RisFinC2
            End Get
        End Property

        Public ReadOnly Property S53CR_ValoreC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS53CR_ValoreC1
            End Get
        End Property

        Public ReadOnly Property S53CR_ValoreC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS53CR_ValoreC2
            End Get
        End Property

        ''' <summary>
        ''' Sections S54 to S78 mostly come as a c1/c2 pair under a shared named suffix. S66 and S74
        ''' instead expose c1 to c4.
        ''' </summary>
        Public ReadOnly Property S54_c1ImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS54_c1Immobili
            End Get
        End Property

        Public ReadOnly Property S54_c2ImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS54_c2Immobili
            End Get
        End Property

        Public ReadOnly Property S55_c1AttiImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS55_c1AttiImmat
            End Get
        End Property

        Public ReadOnly Property S55_c2AttiImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS55_c2AttiImmat
            End Get
        End Property

        Public ReadOnly Property S56_c1AltreAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS56_c1AltreAtt
            End Get
        End Property

        Public ReadOnly Property S56_c2AltreAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS56_c2AltreAtt
            End Get
        End Property

        Public ReadOnly Property S57_c1PartecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS57_c1Partec
            End Get
        End Property

        Public ReadOnly Property S57_c2PartecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS57_c2Partec
            End Get
        End Property

        Public ReadOnly Property S58_c1AltreAttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS58_c1AltreAttFin
            End Get
        End Property

        Public ReadOnly Property S58_c2AltreAttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS58_c2AltreAttFin
            End Get
        End Property

        ''' <summary>
        ''' S59 and S73 both use the suffix ImpDiff, but they belong to different sections. Code
        ''' must not treat them as interchangeable.
        ''' </summary>
        Public ReadOnly Property S59_c1ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS59_c1ImpDiff
            End Get
        End Property

        Public ReadOnly Property S59_c2ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS59_c2ImpDiff
            End Get
        End Property

        Public ReadOnly Property S60_c1InvImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS60_c1InvImm
            End Get
        End Property

        Public ReadOnly Property S60_c2InvImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS60_c2InvImm
            End Get
        End Property

        Public ReadOnly Property S61_c1RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS61_c1Rim
            End Get
        End Property

        Public ReadOnly Property S61_c2RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS61_c2Rim
            End Get
        End Property

        Public ReadOnly Property S62_c1CreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS62_c1Crediti
            End Get
        End Property

        Public ReadOnly Property S62_c2CreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS62_c2Crediti
            End Get
        End Property

        Public ReadOnly Property S63_c1AttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS63_c1AttFin
            End Get
        End Property

        Public ReadOnly Property S63_c2AttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS63_c2AttFin
            End Get
        End Property

        Public ReadOnly Property S64_c1FondiLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS64_c1FondiLiq
            End Get
        End Property

        Public ReadOnly Property S64_c2FondiLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS64_c2FondiLiq
            End Get
        End Property

        Public ReadOnly Property S65_c1LavCorsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS65_c1LavCorso
            End Get
        End Property

        Public ReadOnly Property S65_c2LavCorsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS65_c2LavCorso
            End Get
        End Property

        ''' <summary>
        ''' S66 extends to four positions, c1 to c4, under the same suffix. Code that assumes a
        ''' c1/c2 pair for S54 to S78 would skip c3 and c4 here.
        ''' </summary>
        Public ReadOnly Property S66_c1CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS66_c1CapSociale
            End Get
        End Property

        Public ReadOnly Property S66_c2CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS66_c2CapSociale
            End Get
        End Property

        Public ReadOnly Property S66_c3CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS66_c3CapSociale
            End Get
        End Property

        Public ReadOnly Property S66_c4CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS66_c4CapSociale
            End Get
        End Property

        Public ReadOnly Property S67_c1RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS67_c1Riserve
            End Get
        End Property

        Public ReadOnly Property S67_c2RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS67_c2Riserve
            End Get
        End Property

        Public ReadOnly Property S68_c1UtiliEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS68_c1UtiliEsPrec
            End Get
        End Property

        Public ReadOnly Property S68_c2UtiliEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS68_c2UtiliEsPrec
            End Get
        End Property

        Public ReadOnly Property S69_c1UtiliEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS69_c1UtiliEs
            End Get
        End Property

        Public ReadOnly Property S69_c2UtiliEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS69_c2UtiliEs
            End Get
        End Property

        Public ReadOnly Property S70_c1FinObbligColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS70_c1FinObblig
            End Get
        End Property

        Public ReadOnly Property S70_c2FinObbligColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS70_c2FinObblig
            End Get
        End Property

        Public ReadOnly Property S71_c1BancheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS71_c1Banche
            End Get
        End Property

        Public ReadOnly Property S71_c2BancheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS71_c2Banche
            End Get
        End Property

        Public ReadOnly Property S72_c1AltrePassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS72_c1AltrePass
            End Get
        End Property

        Public ReadOnly Property S72_c2AltrePassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS72_c2AltrePass
            End Get
        End Property

        Public ReadOnly Property S73_c1ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS73_c1ImpDiff
            End Get
        End Property

        Public ReadOnly Property S73_c2ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS73_c2ImpDiff
            End Get
        End Property

        ''' <summary>
        ''' S74 also extends to four positions, c1 to c4, like S66.
        ''' </summary>
        Public ReadOnly Property S74_c1FondiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS74_c1Fondi
            End Get
        End Property

        Public ReadOnly Property S74_c2FondiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS74_c2Fondi
            End Get
        End Property

        Public ReadOnly Property S74_c3FondiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS74_c3Fondi
            End Get
        End Property

        Public ReadOnly Property S74_c4FondiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS74_c4Fondi
            End Get
        End Property

        Public ReadOnly Property S75_c1DebitiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS75_c1Debiti
            End Get
        End Property

        Public ReadOnly Property S75_c2DebitiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS75_c2Debiti
            End Get
        End Property

        Public ReadOnly Property S76_c1FinanzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS76_c1Finanz
            End Get
        End Property

        Public ReadOnly Property S76_c2FinanzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS76_c2Finanz
            End Get
        End Property

        Public ReadOnly Property S77_c1AnticipiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS77_c1Anticipi
            End Get
        End Property

        Public ReadOnly Property S77_c2AnticipiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS77_c2Anticipi
            End Get
        End Property

        Public ReadOnly Property S78_c1PassivitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS78_c1Passivita
            End Get
        End Property

        Public ReadOnly Property S78_c2PassivitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS78_c2Passivita
            End Get
        End Property

        ''' <summary>
        ''' From S79 on, each section has a single column with no positional suffix, except S98.
        ''' </summary>
        Public ReadOnly Property S79RicaviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS79Ricavi
            End Get
        End Property

        Public ReadOnly Property S80AltriRicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS80AltriRic
            End Get
        End Property

        Public ReadOnly Property S81VarRimanenzeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS81VarRimanenze
            End Get
        End Property

        Public ReadOnly Property S82MateriePrimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS82MateriePrime
            End Get
        End Property

        Public ReadOnly Property S83CostiDipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS83CostiDip
            End Get
        End Property

        Public ReadOnly Property S84SvalAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS84SvalAmm
            End Get
        End Property

        Public ReadOnly Property S85AltriCostiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS85AltriCosti
            End Get
        End Property

        Public ReadOnly Property S86CostiTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS86CostiTot
            End Get
        End Property

        ''' <summary>
        ''' S87 and S95 share the suffix RisGestOp, but they are separate columns with separate
        ''' fields. Changing one does not change the other.
        ''' </summary>
        Public ReadOnly Property S87RisGestOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS87RisGestOp
            End Get
        End Property

        Public ReadOnly Property S88RicaviDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS88RicaviDest
            End Get
        End Property

        Public ReadOnly Property S89CostiDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS89CostiDest
            End Get
        End Property

        Public ReadOnly Property S90UtLordoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS90UtLordo
            End Get
        End Property

        Public ReadOnly Property S91AltriRicDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS91AltriRicDest
            End Get
        End Property

        Public ReadOnly Property S92CostiDistribColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS92CostiDistrib
            End Get
        End Property

        Public ReadOnly Property S93CostiAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS93CostiAmm
            End Get
        End Property

        Public ReadOnly Property S94AltriCostiOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS94AltriCostiOp
            End Get
        End Property

        Public ReadOnly Property S95RisGestOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS95RisGestOp
            End Get
        End Property

        Public ReadOnly Property S96ProvFinanzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS96ProvFinanz
            End Get
        End Property

        Public ReadOnly Property S97ImmImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS97ImmImmat
            End Get
        End Property

        ''' <summary>
        ''' S98 is the only section from S79 on with two columns. They use different names after c1
        ''' and c2, so they cannot be matched up by suffix alone.
        ''' </summary>
        Public ReadOnly Property S98_c1FdoAmmortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS98_c1FdoAmmort
            End Get
        End Property

        Public ReadOnly Property S98_c2ImmMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS98_c2ImmMat
            End Get
        End Property

        Public ReadOnly Property S99ImmFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS99ImmFin
            End Get
        End Property

        Public ReadOnly Property S100RimanenzeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS100Rimanenze
            End Get
        End Property

        Public ReadOnly Property S101CrClientiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS101CrClienti
            End Get
        End Property

        Public ReadOnly Property S102AltriCredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS102AltriCred
            End Get
        End Property

        ''' <summary>
        ''' This is the last accessor in the table. A new column added after it needs bridator own field
        ''' and an accessor that follows the same naming rule.
        ''' </summary>
        Public ReadOnly Property S103AttFinNoImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS103AttFinNoImm
            End Get
        End Property
    End Class
End Class

Partial Public Class ds750_184
    Inherits DataSetBase
    Partial Public Class _750_184DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Column accessors, one per form field. Referring to a column through these properties
        ''' rather than by bridator name string makes a renamed field fail at compile time instead of at
        ''' run time.
        ''' </summary>
        Public ReadOnly Property S104DispLiqColumn() As DataColumn
            Get
                Return Me.dcS104DispLiq
            End Get
        End Property

        Public ReadOnly Property S105RatRiscAttColumn() As DataColumn
            Get
                Return Me.dcS105RatRiscAtt
            End Get
        End Property

        Public ReadOnly Property S106TotAttivoColumn() As DataColumn
            Get
                Return Me.dcS106TotAttivo
            End Get
        End Property

        Public ReadOnly Property S107PNColumn() As DataColumn
            Get
                Return Me.dcS107PN
            End Get
        End Property

        Public ReadOnly Property S108FdoRiscColumn() As DataColumn
            Get
                Return Me.dcS108FdoRisc
            End Get
        End Property

        Public ReadOnly Property S109TFRColumn() As DataColumn
            Get
                Return Me.dcS109TFR
            End Get
        End Property

        Public ReadOnly Property S110DebEntro12Column() As DataColumn
            Get
                Return Me.dcS110DebEntro12
            End Get
        End Property

        Public ReadOnly Property S111DebOltre12Column() As DataColumn
            Get
                Return Me.dcS111DebOltre12
            End Get
        End Property

        Public ReadOnly Property S112DebForColumn() As DataColumn
            Get
                Return Me.dcS112DebFor
            End Get
        End Property

        Public ReadOnly Property S113AltriDebColumn() As DataColumn
            Get
                Return Me.dcS113AltriDeb
            End Get
        End Property

        Public ReadOnly Property S114RatRiscPassColumn() As DataColumn
            Get
                Return Me.dcS114RatRiscPass
            End Get
        End Property

        Public ReadOnly Property S115TotPassivoColumn() As DataColumn
            Get
                Return Me.dcS115TotPassivo
            End Get
        End Property

        Public ReadOnly Property S116RicColumn() As DataColumn
            Get
                Return Me.dcS116Ric
            End Get
        End Property

        ''' <summary>
        ''' Line S117 is split into two column fields, c1 and c2. Later lines use the same c1, c2, …
        ''' suffix for fields that share one form line.
        ''' </summary>
        Public ReadOnly Property S117_c1CostiDipColumn() As DataColumn
            Get
                Return Me.dcS117_c1CostiDip
            End Get
        End Property

        Public ReadOnly Property S117_c2CostiColumn() As DataColumn
            Get
                Return Me.dcS117_c2Costi
            End Get
        End Property

        Public ReadOnly Property S118_c1NumAttiColumn() As DataColumn
            Get
                Return Me.dcS118_c1NumAtti
            End Get
        End Property

        Public ReadOnly Property S118_c2MinusvColumn() As DataColumn
            Get
                Return Me.dcS118_c2Minusv
            End Get
        End Property

        Public ReadOnly Property S119_c1NumAttiColumn() As DataColumn
            Get
                Return Me.dcS119_c1NumAtti
            End Get
        End Property

        Public ReadOnly Property S119_c2MinusvColumn() As DataColumn
            Get
                Return Me.dcS119_c2Minusv
            End Get
        End Property

        Public ReadOnly Property S119_c3NumAttiColumn() As DataColumn
            Get
                Return Me.dcS119_c3NumAtti
            End Get
        End Property

        Public ReadOnly Property S119_c4MinusvColumn() As DataColumn
            Get
                Return Me.dcS119_c4Minusv
            End Get
        End Property

        Public ReadOnly Property S119_c5DividendiColumn() As DataColumn
            Get
                Return Me.dcS119_c5Dividendi
            End Get
        End Property

        Public ReadOnly Property S120VarCritValColumn() As DataColumn
            Get
                Return Me.dcS120VarCritVal
            End Get
        End Property

        ''' <summary>
        ''' Lines S121, S122 and S123 each carry the same seven fields in the same order. A field
        ''' added to or removed from one block should be matched in the other two so that code can
        ''' treat them alike.
        ''' </summary>
        Public ReadOnly Property S121CodFisColumn() As DataColumn
            Get
                Return Me.dcS121CodFis
            End Get
        End Property

        Public ReadOnly Property S121IdEstColumn() As DataColumn
            Get
                Return Me.dcS121IdEst
            End Get
        End Property

        Public ReadOnly Property S121InvDirettoColumn() As DataColumn
            Get
                Return Me.dcS121InvDiretto
            End Get
        End Property

        Public ReadOnly Property S121TipoStartUpColumn() As DataColumn
            Get
                Return Me.dcS121TipoStartUp
            End Get
        End Property

        Public ReadOnly Property S121TrasparenzaColumn() As DataColumn
            Get
                Return Me.dcS121Trasparenza
            End Get
        End Property

        Public ReadOnly Property S121InvestimentoColumn() As DataColumn
            Get
                Return Me.dcS121Investimento
            End Get
        End Property

        Public ReadOnly Property S121DetrazioneColumn() As DataColumn
            Get
                Return Me.dcS121Detrazione
            End Get
        End Property

        Public ReadOnly Property S122CodFisColumn() As DataColumn
            Get
                Return Me.dcS122CodFis
            End Get
        End Property

        Public ReadOnly Property S122IdEstColumn() As DataColumn
            Get
                Return Me.dcS122IdEst
            End Get
        End Property

        Public ReadOnly Property S122InvDirettoColumn() As DataColumn
            Get
                Return Me.dcS122InvDiretto
            End Get
        End Property

        Public ReadOnly Property S122TipoStartUpColumn() As DataColumn
            Get
                Return Me.dcS122TipoStartUp
            End Get
        End Property

        Public ReadOnly Property S122TrasparenzaColumn() As DataColumn
            Get
                Return Me.dcS122Trasparenza
            End Get
        End Property

        Public ReadOnly Property S122InvestimentoColumn() As DataColumn
            Get
                Return Me.dcS122Investimento
            End Get
        End Property

        Public ReadOnly Property S122DetrazioneColumn() As DataColumn
            Get
                Return Me.dcS122Detrazione
            End Get
        End Property

        Public ReadOnly Property S123CodFisColumn() As DataColumn
            Get
                Return Me.dcS123CodFis
            End Get
        End Property

        Public ReadOnly Property S123IdEstColumn() As DataColumn
            Get
                Return Me.dcS123IdEst
            End Get
        End Property

        Public ReadOnly Property S123InvDirettoColumn() As DataColumn
            Get
                Return Me.dcS123InvDiretto
            End Get
        End Property

        Public ReadOnly Property S123TipoStartUpColumn() As DataColumn
            Get
                Return Me.dcS123TipoStartUp
            End Get
        End Property

        Public ReadOnly Property S123TrasparenzaColumn() As DataColumn
            Get
                Return Me.dcS123Trasparenza
            End Get
        End Property

        Public ReadOnly Property S123InvestimentoColumn() As DataColumn
            Get
                Return Me.dcS123Investimento
            End Get
        End Property

        Public ReadOnly Property S123DetrazioneColumn() As DataColumn
            Get
                Return Me.dcS123Detrazione
            End Get
        End Property

        Public ReadOnly Property S124Column() As DataColumn
            Get
                Return Me.dcS124
            End Get
        End Property

        ''' <summary>
        ''' Lines S130 to S133 repeat the same six fields, one block per line. Keep the four blocks
        ''' in step when changing any of them.
        ''' </summary>
        Public ReadOnly Property S130CodZFUColumn() As DataColumn
            Get
                Return Me.dcS130CodZFU
            End Get
        End Property

        Public ReadOnly Property S130PerImpColumn() As DataColumn
            Get
                Return Me.dcS130PerImp
            End Get
        End Property

        Public ReadOnly Property S130DipColumn() As DataColumn
            Get
                Return Me.dcS130Dip
            End Get
        End Property

        Public ReadOnly Property S130ReddZFUColumn() As DataColumn
            Get
                Return Me.dcS130ReddZFU
            End Get
        End Property

        Public ReadOnly Property S130ReddFruitoColumn() As DataColumn
            Get
                Return Me.dcS130ReddFruito
            End Get
        End Property

        Public ReadOnly Property S130CodFisColumn() As DataColumn
            Get
                Return Me.dcS130CodFis
            End Get
        End Property

        Public ReadOnly Property S131CodZFUColumn() As DataColumn
            Get
                Return Me.dcS131CodZFU
            End Get
        End Property

        Public ReadOnly Property S131PerImpColumn() As DataColumn
            Get
                Return Me.dcS131PerImp
            End Get
        End Property

        Public ReadOnly Property S131DipColumn() As DataColumn
            Get
                Return Me.dcS131Dip
            End Get
        End Property

        Public ReadOnly Property S131ReddZFUColumn() As DataColumn
            Get
                Return Me.dcS131ReddZFU
            End Get
        End Property

        Public ReadOnly Property S131ReddFruitoColumn() As DataColumn
            Get
                Return Me.dcS131ReddFruito
            End Get
        End Property

        Public ReadOnly Property S131CodFisColumn() As DataColumn
            Get
                Return Me.dcS131CodFis
            End Get
        End Property

        Public ReadOnly Property S132CodZFUColumn() As DataColumn
            Get
                Return Me.dcS132CodZFU
            End Get
        End Property

        Public ReadOnly Property S132PerImpColumn() As DataColumn
            Get
                Return Me.dcS132PerImp
            End Get
        End Property

        Public ReadOnly Property S132DipColumn() As DataColumn
            Get
                Return Me.dcS132Dip
            End Get
        End Property

        Public ReadOnly Property S132ReddZFUColumn() As DataColumn
            Get
                Return Me.dcS132ReddZFU
            End Get
        End Property

        Public ReadOnly Property S132ReddFruitoColumn() As DataColumn
            Get
                Return Me.dcS132ReddFruito
            End Get
        End Property

        Public ReadOnly Property S132CodFisColumn() As DataColumn
            Get
                Return Me.dcS132CodFis
            End Get
        End Property

        Public ReadOnly Property S133CodZFUColumn() As DataColumn
            Get
                Return Me.dcS133CodZFU
            End Get
        End Property

        Public ReadOnly Property S133PerImpColumn() As DataColumn
            Get
                Return Me.dcS133PerImp
            End Get
        End Property

        Public ReadOnly Property S133DipColumn() As DataColumn
            Get
                Return Me.dcS133Dip
            End Get
        End Property

        Public ReadOnly Property S133ReddZFUColumn() As DataColumn
            Get
                Return Me.dcS133ReddZFU
            End Get
        End Property

        Public ReadOnly Property S133ReddFruitoColumn() As DataColumn
            Get
                Return Me.dcS133ReddFruito
            End Get
        End Property

        Public ReadOnly Property S133CodFisColumn() As DataColumn
            Get
                Return Me.dcS133CodFis
            End Get
        End Property

        ''' <summary>
        ''' The S134 columns pair each income column with a loss column for the same code letter.
        ''' </summary>
        Public ReadOnly Property S134ReddEsRF_ZColumn() As DataColumn
            Get
                Return Me.dcS134ReddEsRF_Z
            End Get
        End Property

        Public ReadOnly Property S134ReddEsRG_ZColumn() As DataColumn
            Get
                Return Me.dcS134ReddEsRG_Z
            End Get
        End Property

        Public ReadOnly Property S134ReddEsRH_ZColumn() As DataColumn
            Get
                Return Me.dcS134ReddEsRH_Z
            End Get
        End Property

        Public ReadOnly Property S134ReddEsRE_ZColumn() As DataColumn
            Get
                Return Me.dcS134ReddEsRE_Z
            End Get
        End Property

        Public ReadOnly Property S134PerdRF_ZColumn() As DataColumn
            Get
                Return Me.dcS134PerdRF_Z
            End Get
        End Property

        Public ReadOnly Property S134PerdRG_ZColumn() As DataColumn
            Get
                Return Me.dcS134PerdRG_Z
            End Get
        End Property

        Public ReadOnly Property S134PerdRH_ZColumn() As DataColumn
            Get
                Return Me.dcS134PerdRH_Z
            End Get
        End Property

        Public ReadOnly Property S134PerdREColumn() As DataColumn
            Get
                Return Me.dcS134PerdRE
            End Get
        End Property

        Public ReadOnly Property S134PerdRHDiCuiIll_ZColumn() As DataColumn
            Get
                Return Me.dcS134PerdRHDiCuiIll_Z
            End Get
        End Property

        Public ReadOnly Property S135_Ent_AColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_A
            End Get
        End Property

        Public ReadOnly Property S135_Ent_BColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_B
            End Get
        End Property

        Public ReadOnly Property S135_Ent_CColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_C
            End Get
        End Property

        Public ReadOnly Property S135_Ent_DColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_D
            End Get
        End Property

        Public ReadOnly Property S135_Ent_EColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_E
            End Get
        End Property

        Public ReadOnly Property S135_Cont_AColumn() As DataColumn
            Get
                Return Me.dcS135_Cont_A
            End Get
        End Property

        Public ReadOnly Property S135_Cont_BColumn() As DataColumn
            Get
                Return Me.dcS135_Cont_B
            End Get
        End Property

        Public ReadOnly Property S135_c1Column() As DataColumn
            Get
                Return Me.dcS135_c1
            End Get
        End Property

        Public ReadOnly Property S135_c2Column() As DataColumn
            Get
                Return Me.dcS135_c2
            End Get
        End Property

        Public ReadOnly Property S135_c3_ComLegColumn() As DataColumn
            Get
                Return Me.dcS135_c3_ComLeg
            End Get
        End Property

        Public ReadOnly Property S135_c3_ProLegColumn() As DataColumn
            Get
                Return Me.dcS135_c3_ProLeg
            End Get
        End Property

        Public ReadOnly Property S135_c3_IndLegColumn() As DataColumn
            Get
                Return Me.dcS135_c3_IndLeg
            End Get
        End Property

        Public ReadOnly Property S135_c4Column() As DataColumn
            Get
                Return Me.dcS135_c4
            End Get
        End Property

        Public ReadOnly Property S135_c5Column() As DataColumn
            Get
                Return Me.dcS135_c5
            End Get
        End Property

        Public ReadOnly Property S135_c6Column() As DataColumn
            Get
                Return Me.dcS135_c6
            End Get
        End Property

        Public ReadOnly Property S135_c7_ComLegColumn() As DataColumn
            Get
                Return Me.dcS135_c7_ComLeg
            End Get
        End Property

        Public ReadOnly Property S135_c7_ProLegColumn() As DataColumn
            Get
                Return Me.dcS135_c7_ProLeg
            End Get
        End Property

        Public ReadOnly Property S135_c7_IndLegColumn() As DataColumn
            Get
                Return Me.dcS135_c7_IndLeg
            End Get
        End Property

        Public ReadOnly Property S135_c8Column() As DataColumn
            Get
                Return Me.dcS135_c8
            End Get
        End Property

        Public ReadOnly Property S135_c9Column() As DataColumn
            Get
                Return Me.dcS135_c9
            End Get
        End Property

        Public ReadOnly Property S136Column() As DataColumn
            Get
                Return Me.dcS136
            End Get
        End Property

        ''' <summary>
        ''' Every S401 field describes a single entry. There is one set of these columns per row, so
        ''' a second entry needs a second row under a different key.
        ''' </summary>
        Public ReadOnly Property S401CodAiutoColumn() As DataColumn
            Get
                Return Me.dcS401CodAiuto
            End Get
        End Property

        Public ReadOnly Property S401QuadroColumn() As DataColumn
            Get
                Return Me.dcS401Quadro
            End Get
        End Property

        Public ReadOnly Property S401TipoNormaColumn() As DataColumn
            Get
                Return Me.dcS401TipoNorma
            End Get
        End Property

        Public ReadOnly Property S401AnnoColumn() As DataColumn
            Get
                Return Me.dcS401Anno
            End Get
        End Property

        Public ReadOnly Property S401NumeroColumn() As DataColumn
            Get
                Return Me.dcS401Numero
            End Get
        End Property

        Public ReadOnly Property S401ArticoloColumn() As DataColumn
            Get
                Return Me.dcS401Articolo
            End Get
        End Property

        Public ReadOnly Property S401EstensioneColumn() As DataColumn
            Get
                Return Me.dcS401Estensione
            End Get
        End Property

        Public ReadOnly Property S401Comma_NumColumn() As DataColumn
            Get
                Return Me.dcS401Comma_Num
            End Get
        End Property

        Public ReadOnly Property S401Comma_EstColumn() As DataColumn
            Get
                Return Me.dcS401Comma_Est
            End Get
        End Property

        Public ReadOnly Property S401Comma_LetColumn() As DataColumn
            Get
                Return Me.dcS401Comma_Let
            End Get
        End Property

        Public ReadOnly Property S401CodCarColumn() As DataColumn
            Get
                Return Me.dcS401CodCar
            End Get
        End Property

        Public ReadOnly Property S401CodForGiuColumn() As DataColumn
            Get
                Return Me.dcS401CodForGiu
            End Get
        End Property

        Public ReadOnly Property S401DimImpresaColumn() As DataColumn
            Get
                Return Me.dcS401DimImpresa
            End Get
        End Property

        Public ReadOnly Property S401CodAttColumn() As DataColumn
            Get
                Return Me.dcS401CodAtt
            End Get
        End Property

        Public ReadOnly Property S401SettoreColumn() As DataColumn
            Get
                Return Me.dcS401Settore
            End Get
        End Property

        Public ReadOnly Property S401TipoSIEGColumn() As DataColumn
            Get
                Return Me.dcS401TipoSIEG
            End Get
        End Property

        Public ReadOnly Property S401ImportoColumn() As DataColumn
            Get
                Return Me.dcS401Importo
            End Get
        End Property

        Public ReadOnly Property S401DataIniColumn() As DataColumn
            Get
                Return Me.dcS401DataIni
            End Get
        End Property

        Public ReadOnly Property S401DataFinColumn() As DataColumn
            Get
                Return Me.dcS401DataFin
            End Get
        End Property

        Public ReadOnly Property S401CodRegProgColumn() As DataColumn
            Get
                Return Me.dcS401CodRegProg
            End Get
        End Property

        Public ReadOnly Property S401CodComColumn() As DataColumn
            Get
                Return Me.dcS401CodCom
            End Get
        End Property

        Public ReadOnly Property S401ObbiettivoColumn() As DataColumn
            Get
                Return Me.dcS401Obbiettivo
            End Get
        End Property

        Public ReadOnly Property S401TipologiaCostiColumn() As DataColumn
            Get
                Return Me.dcS401TipologiaCosti
            End Get
        End Property

        Public ReadOnly Property S401CostiAgevColumn() As DataColumn
            Get
                Return Me.dcS401CostiAgev
            End Get
        End Property

        Public ReadOnly Property S401IntAiutoColumn() As DataColumn
            Get
                Return Me.dcS401IntAiuto
            End Get
        End Property

        Public ReadOnly Property S401ImpAiutoSpetColumn() As DataColumn
            Get
                Return Me.dcS401ImpAiutoSpet
            End Get
        End Property

        Public ReadOnly Property S402Ass_ImprUnicaColumn() As DataColumn
            Get
                Return Me.dcS402Ass_ImprUnica
            End Get
        End Property

        ''' <summary>
        ''' The six ParIva columns are fixed slots rather than a list. A seventh value has no column
        ''' to go in.
        ''' </summary>
        Public ReadOnly Property S402ParIva1Column() As DataColumn
            Get
                Return Me.dcS402ParIva1
            End Get
        End Property

        Public ReadOnly Property S402ParIva2Column() As DataColumn
            Get
                Return Me.dcS402ParIva2
            End Get
        End Property

        Public ReadOnly Property S402ParIva3Column() As DataColumn
            Get
                Return Me.dcS402ParIva3
            End Get
        End Property

        Public ReadOnly Property S402ParIva4Column() As DataColumn
            Get
                Return Me.dcS402ParIva4
            End Get
        End Property

        Public ReadOnly Property S402ParIva5Column() As DataColumn
            Get
                Return Me.dcS402ParIva5
            End Get
        End Property

        Public ReadOnly Property S402ParIva6Column() As DataColumn
            Get
                Return Me.dcS402ParIva6
            End Get
        End Property

        Public ReadOnly Property S410CodiceColumn() As DataColumn
            Get
                Return Me.dcS410Codice
            End Get
        End Property

        Public ReadOnly Property S410ImportoColumn() As DataColumn
            Get
                Return Me.dcS410Importo
            End Get
        End Property

        Public ReadOnly Property S411c1Column() As DataColumn
            Get
                Return Me.dcS411c1
            End Get
        End Property

        Public ReadOnly Property S411c2Column() As DataColumn
            Get
                Return Me.dcS411c2
            End Get
        End Property

        Public ReadOnly Property S411c3Column() As DataColumn
            Get
                Return Me.dcS411c3
            End Get
        End Property

        Public ReadOnly Property S411Column() As DataColumn
            Get
                Return Me.dcS411
            End Get
        End Property

        Public ReadOnly Property S490Column() As DataColumn
            Get
                Return Me.dcS490
            End Get
        End Property

        Public ReadOnly Property S493c1Column() As DataColumn
            Get
                Return Me.dcS493c1
            End Get
        End Property

        Public ReadOnly Property S493c2Column() As DataColumn
            Get
                Return Me.dcS493c2
            End Get
        End Property

        Public ReadOnly Property S493c3Column() As DataColumn
            Get
                Return Me.dcS493c3
            End Get
        End Property

        ''' <summary>
        ''' Lines S530, S531 and S532 repeat the same seven fields. Keep the three blocks aligned.
        ''' </summary>
        Public ReadOnly Property S530BeniColumn() As DataColumn
            Get
                Return Me.dcS530Beni
            End Get
        End Property

        Public ReadOnly Property S530PersonaleColumn() As DataColumn
            Get
                Return Me.dcS530Personale
            End Get
        End Property

        Public ReadOnly Property S530AmmortamentiColumn() As DataColumn
            Get
                Return Me.dcS530Ammortamenti
            End Get
        End Property

        Public ReadOnly Property S530AltriCostiColumn() As DataColumn
            Get
                Return Me.dcS530AltriCosti
            End Get
        End Property

        Public ReadOnly Property S530CostiExtraColumn() As DataColumn
            Get
                Return Me.dcS530CostiExtra
            End Get
        End Property

        Public ReadOnly Property S530CodFisFornColumn() As DataColumn
            Get
                Return Me.dcS530CodFisForn
            End Get
        End Property

        Public ReadOnly Property S530Comma10bColumn() As DataColumn
            Get
                Return Me.dcS530Comma10b
            End Get
        End Property

        Public ReadOnly Property S531BeniColumn() As DataColumn
            Get
                Return Me.dcS531Beni
            End Get
        End Property

        Public ReadOnly Property S531PersonaleColumn() As DataColumn
            Get
                Return Me.dcS531Personale
            End Get
        End Property

        Public ReadOnly Property S531AmmortamentiColumn() As DataColumn
            Get
                Return Me.dcS531Ammortamenti
            End Get
        End Property

        Public ReadOnly Property S531AltriCostiColumn() As DataColumn
            Get
                Return Me.dcS531AltriCosti
            End Get
        End Property

        Public ReadOnly Property S531CostiExtraColumn() As DataColumn
            Get
                Return Me.dcS531CostiExtra
            End Get
        End Property

        Public ReadOnly Property S531CodFisFornColumn() As DataColumn
            Get
                Return Me.dcS531CodFisForn
            End Get
        End Property

        Public ReadOnly Property S531Comma10bColumn() As DataColumn
            Get
                Return Me.dcS531Comma10b
            End Get
        End Property

        Public ReadOnly Property S532BeniColumn() As DataColumn
            Get
                Return Me.dcS532Beni
            End Get
        End Property

        Public ReadOnly Property S532PersonaleColumn() As DataColumn
            Get
                Return Me.dcS532Personale
            End Get
        End Property

        Public ReadOnly Property S532AmmortamentiColumn() As DataColumn
            Get
                Return Me.dcS532Ammortamenti
            End Get
        End Property

        Public ReadOnly Property S532AltriCostiColumn() As DataColumn
            Get
                Return Me.dcS532AltriCosti
            End Get
        End Property

        Public ReadOnly Property S532CostiExtraColumn() As DataColumn
            Get
                Return Me.dcS532CostiExtra
            End Get
        End Property

        Public ReadOnly Property S532CodFisFornColumn() As DataColumn
            Get
                Return Me.dcS532CodFisForn
            End Get
        End Property

        Public ReadOnly Property S532Comma10bColumn() As DataColumn
            Get
                Return Me.dcS532Comma10b
            End Get
        End Property

        ''' <summary>
        ''' S491 and S492 share the same three fields, in the same order.
        ''' </summary>
        Public ReadOnly Property S491CodZESColumn() As DataColumn
            Get
                Return Me.dcS491CodZES
            End Get
        End Property

        Public ReadOnly Property S491PerImpColumn() As DataColumn
            Get
                Return Me.dcS491PerImp
            End Get
        End Property

        Public ReadOnly Property S491RedditoColumn() As DataColumn
            Get
                Return Me.dcS491Reddito
            End Get
        End Property

        Public ReadOnly Property S492CodZESColumn() As DataColumn
            Get
                Return Me.dcS492CodZES
            End Get
        End Property

        Public ReadOnly Property S492PerImpColumn() As DataColumn
            Get
                Return Me.dcS492PerImp
            End Get
        End Property

        Public ReadOnly Property S492RedditoColumn() As DataColumn
            Get
                Return Me.dcS492Reddito
            End Get
        End Property

        Public ReadOnly Property S44DedAceCredDaRestColumn() As DataColumn
            Get
                Return Me.dcS44DedAceCredDaRest
            End Get
        End Property

        Public ReadOnly Property S45RecACEInnColumn() As DataColumn
            Get
                Return Me.dcS45RecACEInn
            End Get
        End Property

        Public ReadOnly Property S45ParIvaColumn() As DataColumn
            Get
                Return Me.dcS45ParIva
            End Get
        End Property

        ''' <summary>
        ''' Sys_ProcessId and Sys_UserNumber belong to the five-value key that FindByKey searches
        ''' on. Rows with the same three Chiave codes can therefore coexist when their process or
        ''' user numbers differ.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
            Get
                Return Me.dcSys_ProcessId
            End Get
        End Property

        Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
            Get
                Return Me.dcSys_UserNumber
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count also counts rows marked Deleted that have not yet been accepted. Reading a
        ''' field of such a row throws DeletedRowInaccessibleException.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count - 1 throws IndexOutOfRangeException. The cast always
        ''' succeeds because NewRowFromBuilder creates every row in this table as _750_184Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_184Row
            Get
                Return CType(Me.Rows(index), _750_184Row)
            End Get
        End Property

        Public Overloads Overrides Function Clone() As DataTable
            ' MyBase.Clone copies the schema only and brings no rows across.
            Dim dt As _750_184DataTable = CType(MyBase.Clone(), _750_184DataTable)
            ' InitVars runs on the copy so that bridator column properties refer to the copy's own
            ' columns. Without it, code using the clone would keep reaching the columns of this
            ' table.
            dt.InitVars()
            Return dt
        End Function

        Public Function New_750_184Row() As _750_184Row
            ' The new row is detached. It has the table's schema but is not in Rows until
            ' Add_750_184Row is called, and until then Count, Item and FindByKey do not see it.
            Return CType(Me.NewRow, _750_184Row)
        End Function

        Public Sub Remove_750_184Row(ByVal row As _750_184Row)
            ' Rows.Remove takes the row out of the collection at once rather than marking it
            ' Deleted. A data adapter update therefore sends no delete for it. The row must belong
            ' to this table.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_184Row(ByVal row As _750_184Row)
            ' The row must come from New_750_184Row on this same table and must not already be
            ' attached. Otherwise Rows.Add throws ArgumentException. A key that repeats an
            ' existing row's five key values throws ConstraintException while constraints are
            ' enforced.
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' DataTable does not itself implement IEnumerable. Implementing it here is what lets For
        ''' Each run directly over the table.
        ''' </summary>
        Public Overloads Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Items come back typed as Object and hold _750_184Row instances, including rows
            ' marked Deleted. Adding or removing rows during the loop throws
            ' InvalidOperationException.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' DataTable.NewRow calls this to build each row. Returning the typed row here is what
            ' makes the casts in New_750_184Row and Item valid. With the base row type those casts
            ' would throw InvalidCastException.
            Return New _750_184Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Must name the same type that NewRowFromBuilder creates. DataTable uses it when it
            ' builds row arrays, for example in Select.
            Return GetType(_750_184Row)
        End Function

        ''' <summary>
        ''' Rows.Find needs a primary key on the table made of exactly five columns, in the order
        ''' ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber. With no primary key
        ''' it throws MissingPrimaryKeyException, and a different number of key columns causes an
        ''' ArgumentException. When no row matches, the result is Nothing, so callers must test for
        ''' it before using the row.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_184Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_184Row)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_184Row
        Inherits DataRowBase

        ''' <summary>
        ''' The constructor is Friend and takes a DataRowBuilder, so rows are made only through the
        ''' table's NewRow path. Because the row class is marked DebuggerStepThrough, stepping into
        ''' bridator accessors during debugging steps over them.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the builder at this point. This holds even for a row that
            ' is still detached, so the cast cannot see Nothing.
            Me.dt750_184 = CType(Me.Table, _750_184DataTable)
        End Sub

        ''' <summary>
        ''' Every field accessor follows the same pattern. It reads the current value with
        ''' MyBase.Item and passes it, together with the column name, to the base class helper, so
        ''' the getting and setting rules live in DataRowBase and not here.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.FLAGColumn), Me.dt750_184.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.FLAGColumn), value, Me.dt750_184.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre, ChiaveCustom and ChiaveMov are the first three key values used by
        ''' FindByKey. Changing one on a row already in the table moves it to a different key, and a
        ''' value that matches another row's full key throws ConstraintException while constraints
        ''' are enforced.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.ChiavePadreColumn), Me.dt750_184.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.ChiavePadreColumn), value, Me.dt750_184.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.ChiaveCustomColumn), Me.dt750_184.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.ChiaveCustomColumn), value, Me.dt750_184.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.ChiaveMovColumn), Me.dt750_184.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.ChiaveMovColumn), value, Me.dt750_184.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property S1QuaRif() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.S1QuaRifColumn), Me.dt750_184.S1QuaRifColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.S1QuaRifColumn), value, Me.dt750_184.S1QuaRifColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The plain getter is the same read as the overload below with bolNegative set to False.
        ''' </summary>
        Public Property S2c1() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c1Column), Me.dt750_184.S2c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(MyBase.Item(Me.dt750_184.S2c1Column), value, Me.dt750_184.S2c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column and helper as the S2c1 property above. The only difference is that the
        ''' caller chooses the bolNegative flag passed to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property S2c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c1Column), Me.dt750_184.S2c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S2c2() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c2Column), Me.dt750_184.S2c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(MyBase.Item(Me.dt750_184.S2c2Column), value, Me.dt750_184.S2c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Overload of S2c2 that passes the caller's bolNegative flag. The plain getter always
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property S2c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c2Column), Me.dt750_184.S2c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S2c3() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c3Column), Me.dt750_184.S2c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(MyBase.Item(Me.dt750_184.S2c3Column), value, Me.dt750_184.S2c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Overload of S2c3 that passes the caller's bolNegative flag. The plain getter always
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property S2c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c3Column), Me.dt750_184.S2c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S2c4() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c4Column), Me.dt750_184.S2c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(MyBase.Item(Me.dt750_184.S2c4Column), value, Me.dt750_184.S2c4Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_184Row
        Inherits DataRowBase
        ''' <summary>
        ''' Each amount comes as a pair: this read/write property and a read-only overload that
        ''' takes bolNegative. The parameterless getter passes False, so S13_c1 and S13_c1(False)
        ''' always return the same value.
        ''' </summary>
        Public Property S13_c1() As Long
            Get
                ' Each call passes the column object and bridator ColumnName taken from the same
                ' column. When copying this pattern for a new field, change both together so they
                ' never refer to different columns.
                Return GetFieldlong(Me(dt750_184.S13_c1Column), dt750_184.S13_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter takes the same Long type the getter returns, so any value read
                ' through the parameterless form can be written back unchanged.
                SetField(Me(dt750_184.S13_c1Column), Value, dt750_184.S13_c1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload differs from the property above only in the flag it forwards to
        ''' GetFieldlong. It has no setter, so writes always go through the parameterless form.
        ''' </summary>
        Public ReadOnly Property S13_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S13_c1Column), dt750_184.S13_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S13_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S13_c4Column), dt750_184.S13_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S13_c4Column), Value, dt750_184.S13_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S13_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S13_c4Column), dt750_184.S13_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S14_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S14_c1Column), dt750_184.S14_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S14_c1Column), Value, dt750_184.S14_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S14_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S14_c1Column), dt750_184.S14_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S14_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S14_c4Column), dt750_184.S14_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S14_c4Column), Value, dt750_184.S14_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S14_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S14_c4Column), dt750_184.S14_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S15_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S15_c1Column), dt750_184.S15_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S15_c1Column), Value, dt750_184.S15_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S15_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S15_c1Column), dt750_184.S15_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S15_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S15_c4Column), dt750_184.S15_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S15_c4Column), Value, dt750_184.S15_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S15_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S15_c4Column), dt750_184.S15_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S16_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S16_c1Column), dt750_184.S16_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S16_c1Column), Value, dt750_184.S16_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S16_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S16_c1Column), dt750_184.S16_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S16_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S16_c4Column), dt750_184.S16_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S16_c4Column), Value, dt750_184.S16_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S16_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S16_c4Column), dt750_184.S16_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S17_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S17_c1Column), dt750_184.S17_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S17_c1Column), Value, dt750_184.S17_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S17_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S17_c1Column), dt750_184.S17_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S17_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S17_c4Column), dt750_184.S17_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S17_c4Column), Value, dt750_184.S17_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S17_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S17_c4Column), dt750_184.S17_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The S18 amounts use only suffixes c2, c3 and c5, and S19 uses c1 to c4. Each property
        ''' needs a column of the same name on _750_184DataTable, so renaming or removing a column
        ''' here means changing the table as well.
        ''' </summary>
        Public Property S18_c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c2Column), dt750_184.S18_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S18_c2Column), Value, dt750_184.S18_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S18_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c2Column), dt750_184.S18_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S18_c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c3Column), dt750_184.S18_c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S18_c3Column), Value, dt750_184.S18_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S18_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c3Column), dt750_184.S18_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S18_c5() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c5Column), dt750_184.S18_c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S18_c5Column), Value, dt750_184.S18_c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S18_c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c5Column), dt750_184.S18_c5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c1Column), dt750_184.S19_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S19_c1Column), Value, dt750_184.S19_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S19_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c1Column), dt750_184.S19_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c2Column), dt750_184.S19_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S19_c2Column), Value, dt750_184.S19_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S19_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c2Column), dt750_184.S19_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c3Column), dt750_184.S19_c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S19_c3Column), Value, dt750_184.S19_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S19_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c3Column), dt750_184.S19_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c4Column), dt750_184.S19_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S19_c4Column), Value, dt750_184.S19_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S19_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c4Column), dt750_184.S19_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S20 has no suffix, but it follows the same Long pattern and overload pair as the
        ''' numbered amounts.
        ''' </summary>
        Public Property S20() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S20Column), dt750_184.S20Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S20Column), Value, dt750_184.S20Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S20(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S20Column), dt750_184.S20Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text fields go through GetFieldString, which takes no sign flag, so they have no
        ''' read-only overload.
        ''' </summary>
        Public Property S21_CodFisCont() As String
            Get
                Return GetFieldString(Me(dt750_184.S21_CodFisContColumn), dt750_184.S21_CodFisContColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S21_CodFisContColumn), Value, dt750_184.S21_CodFisContColumn.ColumnName)
            End Set
        End Property
        Public Property S21_Denom1() As String
            Get
                Return GetFieldString(Me(dt750_184.S21_Denom1Column), dt750_184.S21_Denom1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S21_Denom1Column), Value, dt750_184.S21_Denom1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' SoggNoRes is held as a String, not a Boolean. Whatever value marks the flag is stored
        ''' and compared as text, and callers must pass it in that form.
        ''' </summary>
        Public Property S21_SoggNoRes() As String
            Get
                Return GetFieldString(Me(dt750_184.S21_SoggNoResColumn), dt750_184.S21_SoggNoResColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S21_SoggNoResColumn), Value, dt750_184.S21_SoggNoResColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Within the S21 group, only this field is an amount. It uses the Long getter with the
        ''' False default and has bridator own bolNegative overload, unlike the text fields around it.
        ''' </summary>
        Public Property S21_R1_UtDistr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S21_R1_UtDistrColumn), dt750_184.S21_R1_UtDistrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S21_R1_UtDistrColumn), Value, dt750_184.S21_R1_UtDistrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S21_R1_UtDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S21_R1_UtDistrColumn), dt750_184.S21_R1_UtDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The S22 group repeats the S21 layout field by field, with CodFisCont, Denom1, SoggNoRes
        ''' and R1_UtDistr backed by parallel columns. Keep the two groups aligned when columns
        ''' change.
        ''' </summary>
        Public Property S22_CodFisCont() As String
            Get
                Return GetFieldString(Me(dt750_184.S22_CodFisContColumn), dt750_184.S22_CodFisContColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S22_CodFisContColumn), Value, dt750_184.S22_CodFisContColumn.ColumnName)
            End Set
        End Property
        Public Property S22_Denom1() As String
            Get
                Return GetFieldString(Me(dt750_184.S22_Denom1Column), dt750_184.S22_Denom1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S22_Denom1Column), Value, dt750_184.S22_Denom1Column.ColumnName)
            End Set
        End Property
        Public Property S22_SoggNoRes() As String
            Get
                Return GetFieldString(Me(dt750_184.S22_SoggNoResColumn), dt750_184.S22_SoggNoResColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S22_SoggNoResColumn), Value, dt750_184.S22_SoggNoResColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Only the parameterless form exists for S22_R1_UtDistr, so every read of this field
        ''' forwards False as the sign flag.
        ''' </summary>
        Public Property S22_R1_UtDistr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S22_R1_UtDistrColumn), dt750_184.S22_R1_UtDistrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S22_R1_UtDistrColumn), Value, dt750_184.S22_R1_UtDistrColumn.ColumnName)
            End Set
        End Property
    End Class
End Class

Partial Public Class ds750_184
    Inherits DataSetBase

    Partial Public Class _750_184Row
        Inherits DataRowBase

#Region "Proprietà di colonna"

        ''' <summary>
        ''' Each amount has two readers sharing one name. This plain getter always passes False as
        ''' the sign flag. The ReadOnly overload below passes on the caller's bolNegative. Visual
        ''' Basic allows both because they differ only in parameters.
        ''' </summary>
        Public Property S30ValIni() As Long
            Get
                ' Me(column) is the DataRow indexer, so it reads the row's current value. On a
                ' deleted row it throws before GetFieldlong is reached.
                Return MyBase.GetFieldlong(Me(dt750_184.S30ValIniColumn()), dt750_184.S30ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Me(column) is an argument, so the current value is read before SetField runs. On
                ' a deleted row that read throws and nothing is written.
                MyBase.SetField(Me(dt750_184.S30ValIniColumn()), value, dt750_184.S30ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is ReadOnly, so every assignment to S30ValIni goes through the plain
        ''' property above. bolNegative is passed to GetFieldlong as given. Passing False matches
        ''' the plain getter.
        ''' </summary>
        Public ReadOnly Property S30ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30ValIniColumn()), dt750_184.S30ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Increases follow the same pattern as S30ValIni: one plain read/write property and one
        ''' flagged read.
        ''' </summary>
        Public Property S30Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30IncrColumn()), dt750_184.S30IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S30IncrColumn()), value, dt750_184.S30IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S30Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30IncrColumn()), dt750_184.S30IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Decreases follow the same pattern. The flag is chosen separately for each read, so the
        ''' four amounts of one item can be read with different sign handling.
        ''' </summary>
        Public Property S30Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30DecrColumn()), dt750_184.S30DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S30DecrColumn()), value, dt750_184.S30DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S30Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30DecrColumn()), dt750_184.S30DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Final value follows the same pattern. Nothing here computes it from the initial value,
        ''' increases and decreases. It is read and written like any other column.
        ''' </summary>
        Public Property S30ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30ValFinColumn()), dt750_184.S30ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S30ValFinColumn()), value, dt750_184.S30ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S30ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30ValFinColumn()), dt750_184.S30ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Labels go through GetFieldString, which takes no sign flag, so there is no flagged
        ''' overload for VoceBilancio.
        ''' </summary>
        Public Property S31VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S31VoceBilancioColumn()), dt750_184.S31VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S31VoceBilancioColumn()), value, dt750_184.S31VoceBilancioColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The S31 group repeats the S30 layout: label, then ValIni, Incr, Decr and ValFin, each
        ''' with a plain read/write property and a flagged read.
        ''' </summary>
        Public Property S31ValIni() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31ValIniColumn()), dt750_184.S31ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S31ValIniColumn()), value, dt750_184.S31ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' bolNegative is passed to GetFieldlong as given, as in the S30 overloads.
        ''' </summary>
        Public ReadOnly Property S31ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31ValIniColumn()), dt750_184.S31ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S31Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31IncrColumn()), dt750_184.S31IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S31IncrColumn()), value, dt750_184.S31IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S31Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31IncrColumn()), dt750_184.S31IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S31Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31DecrColumn()), dt750_184.S31DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S31DecrColumn()), value, dt750_184.S31DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S31Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31DecrColumn()), dt750_184.S31DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S31ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31ValFinColumn()), dt750_184.S31ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S31ValFinColumn()), value, dt750_184.S31ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S31ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31ValFinColumn()), dt750_184.S31ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S32 group has the same layout as S31. Only the column references change.
        ''' </summary>
        Public Property S32VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S32VoceBilancioColumn()), dt750_184.S32VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S32VoceBilancioColumn()), value, dt750_184.S32VoceBilancioColumn.ColumnName)
            End Set
        End Property

        Public Property S32ValIni() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32ValIniColumn()), dt750_184.S32ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S32ValIniColumn()), value, dt750_184.S32ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is passed on unchanged, as in the groups above.
        ''' </summary>
        Public ReadOnly Property S32ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32ValIniColumn()), dt750_184.S32ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S32Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32IncrColumn()), dt750_184.S32IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S32IncrColumn()), value, dt750_184.S32IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S32Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32IncrColumn()), dt750_184.S32IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S32Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32DecrColumn()), dt750_184.S32DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S32DecrColumn()), value, dt750_184.S32DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S32Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32DecrColumn()), dt750_184.S32DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S32ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32ValFinColumn()), dt750_184.S32ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S32ValFinColumn()), value, dt750_184.S32ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S32ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32ValFinColumn()), dt750_184.S32ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S33 group has the same layout. When adding a column, copy the plain property and bridator
        ''' flagged overload together so each amount keeps both readers.
        ''' </summary>
        Public Property S33VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S33VoceBilancioColumn()), dt750_184.S33VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S33VoceBilancioColumn()), value, dt750_184.S33VoceBilancioColumn.ColumnName)
            End Set
        End Property

        Public Property S33ValIni() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33ValIniColumn()), dt750_184.S33ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S33ValIniColumn()), value, dt750_184.S33ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is passed on unchanged, as in the groups above.
        ''' </summary>
        Public ReadOnly Property S33ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33ValIniColumn()), dt750_184.S33ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S33Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33IncrColumn()), dt750_184.S33IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S33IncrColumn()), value, dt750_184.S33IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S33Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33IncrColumn()), dt750_184.S33IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S33Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33DecrColumn()), dt750_184.S33DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S33DecrColumn()), value, dt750_184.S33DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S33Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33DecrColumn()), dt750_184.S33DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S33ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33ValFinColumn()), dt750_184.S33ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S33ValFinColumn()), value, dt750_184.S33ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S33ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33ValFinColumn()), dt750_184.S33ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S34 group has the same layout. Make sure each accessor names bridator own column in both
        ''' arguments, since the column and bridator ColumnName are passed separately.
        ''' </summary>
        Public Property S34VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S34VoceBilancioColumn()), dt750_184.S34VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S34VoceBilancioColumn()), value, dt750_184.S34VoceBilancioColumn.ColumnName)
            End Set
        End Property

        Public Property S34ValIni() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34ValIniColumn()), dt750_184.S34ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S34ValIniColumn()), value, dt750_184.S34ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is passed on unchanged, as in the groups above.
        ''' </summary>
        Public ReadOnly Property S34ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34ValIniColumn()), dt750_184.S34ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S34Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34IncrColumn()), dt750_184.S34IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S34IncrColumn()), value, dt750_184.S34IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S34Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34IncrColumn()), dt750_184.S34IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S34Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34DecrColumn()), dt750_184.S34DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S34DecrColumn()), value, dt750_184.S34DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S34Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34DecrColumn()), dt750_184.S34DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S34ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34ValFinColumn()), dt750_184.S34ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S34ValFinColumn()), value, dt750_184.S34ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S34ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34ValFinColumn()), dt750_184.S34ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the label accessor for S35 is defined in this class.
        ''' </summary>
        Public Property S35VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S35VoceBilancioColumn()), dt750_184.S35VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S35VoceBilancioColumn()), value, dt750_184.S35VoceBilancioColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class


End Class

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S35ValIni As Long
            Get
                ' The column is named three times in each accessor (the indexer, the ColumnName
                ' argument, and the matching bolNegative overload), and all three must point at
                ' the same column when one is edited. The parameterless read always passes False,
                ' so it returns the same as S35ValIni(False).
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35ValIniColumn), Me.dt750_184.S35ValIniColumn.ColumnName, False)
            End Get
            Set
                ' The first argument is the value the row holds before this write, read through
                ' the same column. SetField therefore receives the old value, the new value and
                ' the column name together.
                MyBase.SetField(Me(Me.dt750_184.S35ValIniColumn), value, Me.dt750_184.S35ValIniColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S35ValIni(ByVal bolNegative As Boolean) As Long
            Get
                ' Reads the same column as the read/write property, and only the flag differs.
                ' Visual Basic resolves S35ValIni with no argument to the read/write property and
                ' S35ValIni(x) to this one. This overload has no setter, so writes always go
                ' through the parameterless form.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35ValIniColumn), Me.dt750_184.S35ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S35Incr As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35IncrColumn), Me.dt750_184.S35IncrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S35IncrColumn), value, Me.dt750_184.S35IncrColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S35Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35IncrColumn), Me.dt750_184.S35IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S35Decr As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35DecrColumn), Me.dt750_184.S35DecrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S35DecrColumn), value, Me.dt750_184.S35DecrColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S35Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35DecrColumn), Me.dt750_184.S35DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S35ValFin As Long
            Get
                ' Each amount is stored and read on bridator own, and these accessors never compute
                ' S35ValFin from S35ValIni, S35Incr and S35Decr. Keeping opening, increases,
                ' decreases and closing consistent is left to whoever sets them.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35ValFinColumn), Me.dt750_184.S35ValFinColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S35ValFinColumn), value, Me.dt750_184.S35ValFinColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S35ValFin(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35ValFinColumn), Me.dt750_184.S35ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36VoceBilancio As String
            Get
                ' Text columns are read through GetFieldString, which takes no sign flag, so
                ' string fields such as this one have no bolNegative overload.
                Return MyBase.GetFieldString(Me(Me.dt750_184.S36VoceBilancioColumn), Me.dt750_184.S36VoceBilancioColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36VoceBilancioColumn), value, Me.dt750_184.S36VoceBilancioColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36ValIni As Long
            Get
                ' The S36 amounts have the same shape as the S35 group but use their own columns.
                ' A property copied from the S35 group must have every S35 column reference
                ' changed, or it will silently read and write the other group.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36ValIniColumn), Me.dt750_184.S36ValIniColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36ValIniColumn), value, Me.dt750_184.S36ValIniColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S36ValIni(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36ValIniColumn), Me.dt750_184.S36ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36Incr As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36IncrColumn), Me.dt750_184.S36IncrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36IncrColumn), value, Me.dt750_184.S36IncrColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S36Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36IncrColumn), Me.dt750_184.S36IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36Decr As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36DecrColumn), Me.dt750_184.S36DecrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36DecrColumn), value, Me.dt750_184.S36DecrColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S36Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36DecrColumn), Me.dt750_184.S36DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36ValFin As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36ValFinColumn), Me.dt750_184.S36ValFinColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36ValFinColumn), value, Me.dt750_184.S36ValFinColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S36ValFin(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36ValFinColumn), Me.dt750_184.S36ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S40 As Short
            Get
                ' S40 is read as Short through GetFieldShort and has neither a sign flag nor an
                ' overload. The Short passed to the setter reaches SetField without conversion to
                ' Long.
                Return MyBase.GetFieldShort(Me(Me.dt750_184.S40Column), Me.dt750_184.S40Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S40Column), value, Me.dt750_184.S40Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S41CodFis As String
            Get
                ' The fiscal code is kept as a string, so any leading zeros or letters in it
                ' survive a round trip through this property.
                Return MyBase.GetFieldString(Me(Me.dt750_184.S41CodFisColumn), Me.dt750_184.S41CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S41CodFisColumn), value, Me.dt750_184.S41CodFisColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S41Ritenute As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S41RitenuteColumn), Me.dt750_184.S41RitenuteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S41RitenuteColumn), value, Me.dt750_184.S41RitenuteColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S41Ritenute(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S41RitenuteColumn), Me.dt750_184.S41RitenuteColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c1TipoContrA As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S42_c1TipoContrAColumn), Me.dt750_184.S42_c1TipoContrAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c1TipoContrAColumn), value, Me.dt750_184.S42_c1TipoContrAColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c2TipoContrB As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S42_c2TipoContrBColumn), Me.dt750_184.S42_c2TipoContrBColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c2TipoContrBColumn), value, Me.dt750_184.S42_c2TipoContrBColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c3TipoContrC As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S42_c3TipoContrCColumn), Me.dt750_184.S42_c3TipoContrCColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c3TipoContrCColumn), value, Me.dt750_184.S42_c3TipoContrCColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c4PossDoc As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S42_c4PossDocColumn), Me.dt750_184.S42_c4PossDocColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c4PossDocColumn), value, Me.dt750_184.S42_c4PossDocColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c5CompPos As Long
            Get
                ' The parameterless read passes False here just as it does for S42_c6CompNeg. The
                ' column name alone does not change how the flag is set, and only callers of the
                ' overload choose it.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S42_c5CompPosColumn), Me.dt750_184.S42_c5CompPosColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c5CompPosColumn), value, Me.dt750_184.S42_c5CompPosColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S42_c5CompPos(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S42_c5CompPosColumn), Me.dt750_184.S42_c5CompPosColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c6CompNeg As Long
            Get
                ' Although this column holds the negative component, bridator plain getter still passes
                ' False. Any sign handling for it depends on the caller using S42_c6CompNeg(True).
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S42_c6CompNegColumn), Me.dt750_184.S42_c6CompNegColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c6CompNegColumn), value, Me.dt750_184.S42_c6CompNegColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S42_c6CompNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S42_c6CompNegColumn), Me.dt750_184.S42_c6CompNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S43_CodFis As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S43_CodFisColumn), Me.dt750_184.S43_CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S43_CodFisColumn), value, Me.dt750_184.S43_CodFisColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S43_FisEst As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S43_FisEstColumn), Me.dt750_184.S43_FisEstColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S43_FisEstColumn), value, Me.dt750_184.S43_FisEstColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S43_Denom1 As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S43_Denom1Column), Me.dt750_184.S43_Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S43_Denom1Column), value, Me.dt750_184.S43_Denom1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S43_CodRapp As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S43_CodRappColumn), Me.dt750_184.S43_CodRappColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S43_CodRappColumn), value, Me.dt750_184.S43_CodRappColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceSpettante As Long
            Get
                ' Each S44 deduction amount has bridator own column and bridator own pair of accessors.
                ' Nothing here ties them together, so totals across them must be worked out by the
                ' caller.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceSpettanteColumn), Me.dt750_184.S44DedAceSpettanteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceSpettanteColumn), value, Me.dt750_184.S44DedAceSpettanteColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S44DedAceSpettante(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceSpettanteColumn), Me.dt750_184.S44DedAceSpettanteColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceResPrecDich As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceResPrecDichColumn), Me.dt750_184.S44DedAceResPrecDichColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceResPrecDichColumn), value, Me.dt750_184.S44DedAceResPrecDichColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S44DedAceResPrecDich(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceResPrecDichColumn), Me.dt750_184.S44DedAceResPrecDichColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceRicevuto As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceRicevutoColumn), Me.dt750_184.S44DedAceRicevutoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceRicevutoColumn), value, Me.dt750_184.S44DedAceRicevutoColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S44DedAceRicevuto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceRicevutoColumn), Me.dt750_184.S44DedAceRicevutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceCompensato As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceCompensatoColumn), Me.dt750_184.S44DedAceCompensatoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceCompensatoColumn), value, Me.dt750_184.S44DedAceCompensatoColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S44DedAceCompensato(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceCompensatoColumn), Me.dt750_184.S44DedAceCompensatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceAttribuito As Long
            Get
                ' Unlike the other Long amounts in this row, S44DedAceAttribuito has no overload
                ' taking bolNegative. Reading it through this property always passes False.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceAttribuitoColumn), Me.dt750_184.S44DedAceAttribuitoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceAttribuitoColumn), value, Me.dt750_184.S44DedAceAttribuitoColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Unlike the other amounts, this field has only the overload that takes the flag. There is
        ''' no parameterless getter and no setter, so callers must always choose the sign handling
        ''' and cannot write the value through this class.
        ''' </summary>
        Public ReadOnly Property S44DedAceAttribuito(ByVal bolNegative As Boolean) As Long
            Get
                ' The caller's flag is passed through unchanged to GetFieldlong.
                Return GetFieldlong(Me(dt750_184.S44DedAceAttribuitoColumn), dt750_184.S44DedAceAttribuitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each Long amount follows the same pair: a read-write property that always reads with the
        ''' flag False, and a read-only overload that takes the flag. The two differ only in the
        ''' third argument to GetFieldlong, so the same stored value can come back differently
        ''' depending on which one is called.
        ''' </summary>
        Public Property S44DedAceCeduto() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceCedutoColumn), dt750_184.S44DedAceCedutoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes go only through this parameterless form, because the overload with the
                ' flag is read-only. The value is handed to SetField as given, with no flag
                ' involved on the way in.
                SetField(Me(dt750_184.S44DedAceCedutoColumn), value, dt750_184.S44DedAceCedutoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic tells this overload apart from the property above by bridator parameter list
        ''' alone. Dropping the parameter would make it a duplicate of the read-write property and
        ''' would not compile.
        ''' </summary>
        Public ReadOnly Property S44DedAceCeduto(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceCedutoColumn), dt750_184.S44DedAceCedutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S44DedAceRimborso() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceRimborsoColumn), dt750_184.S44DedAceRimborsoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S44DedAceRimborsoColumn), value, dt750_184.S44DedAceRimborsoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S44DedAceRimborso(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceRimborsoColumn), dt750_184.S44DedAceRimborsoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S44DedAceTraspCons() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceTraspConsColumn), dt750_184.S44DedAceTraspConsColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S44DedAceTraspConsColumn), value, dt750_184.S44DedAceTraspConsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S44DedAceTraspCons(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceTraspConsColumn), dt750_184.S44DedAceTraspConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S44DedAceResiduo() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceResiduoColumn), dt750_184.S44DedAceResiduoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S44DedAceResiduoColumn), value, dt750_184.S44DedAceResiduoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S44DedAceResiduo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceResiduoColumn), dt750_184.S44DedAceResiduoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S44DedAceRiversato() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceRiversatoColumn), dt750_184.S44DedAceRiversatoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S44DedAceRiversatoColumn), value, dt750_184.S44DedAceRiversatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S44DedAceRiversato(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S44DedAceRiversatoColumn), dt750_184.S44DedAceRiversatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Incr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45IncrColumn), dt750_184.S45IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45IncrColumn), value, dt750_184.S45IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45IncrColumn), dt750_184.S45IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Decr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45DecrColumn), dt750_184.S45DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45DecrColumn), value, dt750_184.S45DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45DecrColumn), dt750_184.S45DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rid() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RidColumn), dt750_184.S45RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45RidColumn), value, dt750_184.S45RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Rid(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RidColumn), dt750_184.S45RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Diff() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45DiffColumn), dt750_184.S45DiffColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45DiffColumn), value, dt750_184.S45DiffColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45DiffColumn), dt750_184.S45DiffColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45PatrNetto() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45PatrNettoColumn), dt750_184.S45PatrNettoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45PatrNettoColumn), value, dt750_184.S45PatrNettoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45PatrNetto(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45PatrNettoColumn), dt750_184.S45PatrNettoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45MinImp() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45MinImpColumn), dt750_184.S45MinImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45MinImpColumn), value, dt750_184.S45MinImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45MinImp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45MinImpColumn), dt750_184.S45MinImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rend() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendColumn), dt750_184.S45RendColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45RendColumn), value, dt750_184.S45RendColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Rend(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendColumn), dt750_184.S45RendColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text field, read through GetFieldString. It has no flag overload because the flag exists
        ''' only on the Long readers.
        ''' </summary>
        Public Property S45CodFis() As String
            Get
                Return GetFieldString(Me(dt750_184.S45CodFisColumn), dt750_184.S45CodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S45CodFisColumn), value, dt750_184.S45CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property S45RendAttr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendAttrColumn), dt750_184.S45RendAttrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45RendAttrColumn), value, dt750_184.S45RendAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45RendAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendAttrColumn), dt750_184.S45RendAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45c10() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45c10Column), dt750_184.S45c10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45c10Column), value, dt750_184.S45c10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45c10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45c10Column), dt750_184.S45c10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45RendTot() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendTotColumn), dt750_184.S45RendTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45RendTotColumn), value, dt750_184.S45RendTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45RendTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45RendTotColumn), dt750_184.S45RendTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45EccCreIrap() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45EccCreIrapColumn), dt750_184.S45EccCreIrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45EccCreIrapColumn), value, dt750_184.S45EccCreIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45EccCreIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45EccCreIrapColumn), dt750_184.S45EccCreIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45EccAttr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45EccAttrColumn), dt750_184.S45EccAttrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S45EccAttrColumn), value, dt750_184.S45EccAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45EccAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S45EccAttrColumn), dt750_184.S45EccAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is a text field, although the Long columns around it have similar positional names.
        ''' The property type only decides which reader is called and what SetField is given, while
        ''' the column itself is defined on the table. Changing one without the other leaves them
        ''' out of step.
        ''' </summary>
        Public Property S45c14() As String
            Get
                Return GetFieldString(Me(dt750_184.S45c14Column), dt750_184.S45c14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S45c14Column), value, dt750_184.S45c14Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short field, read through GetFieldShort and without a flag overload. With Option Strict
        ''' Off, assigning a Long or Integer outside the Short range converts implicitly at the call
        ''' site and throws OverflowException there, before SetField is reached.
        ''' </summary>
        Public Property S46c1() As Short
            Get
                Return GetFieldShort(Me(dt750_184.S46c1Column), dt750_184.S46c1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_184.S46c1Column), value, dt750_184.S46c1Column.ColumnName)
            End Set
        End Property

        Public Property S46c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c2Column), dt750_184.S46c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S46c2Column), value, dt750_184.S46c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c2Column), dt750_184.S46c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c3Column), dt750_184.S46c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S46c3Column), value, dt750_184.S46c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c3Column), dt750_184.S46c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c4Column), dt750_184.S46c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S46c4Column), value, dt750_184.S46c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c4Column), dt750_184.S46c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Last Long amount in the row. Unlike S46c2 to S46c4 it has no flag overload, so through
        ''' this class it is only ever read with the flag False.
        ''' </summary>
        Public Property S46c5() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S46c5Column), dt750_184.S46c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S46c5Column), value, dt750_184.S46c5Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' This overload is ReadOnly and passes the caller's flag straight to GetFieldlong, so the
        ''' flag only shapes the value returned. It never changes what is stored in the column.
        ''' </summary>
        Public ReadOnly Property S46c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c5Column), Me.dt750_184.S46c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Each amount comes as a pair of accessors on one column. The parameterless property
        ''' always passes False as the flag. Reading S46c6 is therefore the same call as reading
        ''' S46c6(False), and a value written here is what the flag overload later reads.
        ''' </summary>
        Public Property S46c6() As Long
            Get
                ' The setter takes a Long, so only whole numbers can be assigned through this
                ' property. A fractional amount must be converted by the caller before it is set.
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c6Column), Me.dt750_184.S46c6Column.ColumnName, False)
            End Get
            Set
                ' The cell is found through the column object, and bridator ColumnName is passed
                ' alongside. Both are taken from the same column object, so they stay in step if
                ' the column is renamed in the table.
                Me.SetField(Me.Item(Me.dt750_184.S46c6Column), value, Me.dt750_184.S46c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c6Column), Me.dt750_184.S46c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c7() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c7Column), Me.dt750_184.S46c7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c7Column), value, Me.dt750_184.S46c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c7Column), Me.dt750_184.S46c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c8() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c8Column), Me.dt750_184.S46c8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c8Column), value, Me.dt750_184.S46c8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c8Column), Me.dt750_184.S46c8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c9() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c9Column), Me.dt750_184.S46c9Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c9Column), value, Me.dt750_184.S46c9Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c9Column), Me.dt750_184.S46c9Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c10() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c10Column), Me.dt750_184.S46c10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c10Column), value, Me.dt750_184.S46c10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c10Column), Me.dt750_184.S46c10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c11() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c11Column), Me.dt750_184.S46c11Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c11Column), value, Me.dt750_184.S46c11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c11(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c11Column), Me.dt750_184.S46c11Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The text fields have no sign flag and go through GetFieldString. This property does no
        ''' length or format check of bridator own, so any string the caller sets is handed to SetField.
        ''' </summary>
        Public Property S47_Abbonamento() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_AbbonamentoColumn), Me.dt750_184.S47_AbbonamentoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_AbbonamentoColumn), value, Me.dt750_184.S47_AbbonamentoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_NumAbb() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_NumAbbColumn), Me.dt750_184.S47_NumAbbColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_NumAbbColumn), value, Me.dt750_184.S47_NumAbbColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_Com() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_ComColumn), Me.dt750_184.S47_ComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_ComColumn), value, Me.dt750_184.S47_ComColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_Pro() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_ProColumn), Me.dt750_184.S47_ProColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_ProColumn), value, Me.dt750_184.S47_ProColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This code is also kept as text. Any leading zeros or letters in it pass through this
        ''' property unchanged.
        ''' </summary>
        Public Property S47_CodCom() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_CodComColumn), Me.dt750_184.S47_CodComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_CodComColumn), value, Me.dt750_184.S47_CodComColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_Frazione() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_FrazioneColumn), Me.dt750_184.S47_FrazioneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_FrazioneColumn), value, Me.dt750_184.S47_FrazioneColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The postal code is held as String. Leading zeros are not lost to a numeric conversion in
        ''' this property, so "00100" stays five characters rather than becoming 100.
        ''' </summary>
        Public Property S47_Cap() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_CapColumn), Me.dt750_184.S47_CapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_CapColumn), value, Me.dt750_184.S47_CapColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_Categ() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_CategColumn), Me.dt750_184.S47_CategColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_CategColumn), value, Me.dt750_184.S47_CategColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The verification date is a String, not a Date, and this property does not parse it.
        ''' Callers that compare or sort these values must parse them first, since comparing the raw
        ''' strings orders them as text, not as dates.
        ''' </summary>
        Public Property S47_DataVer() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_DataVerColumn), Me.dt750_184.S47_DataVerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_DataVerColumn), value, Me.dt750_184.S47_DataVerColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Each C1 and C2 amount is a separate column with bridator own pair of accessors. Setting one
        ''' never touches the other, so a caller that keeps them related must write both.
        ''' </summary>
        Public Property S48CR_AmmCompC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S48CR_AmmCompC1Column), Me.dt750_184.S48CR_AmmCompC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S48CR_AmmCompC1Column), value, Me.dt750_184.S48CR_AmmCompC1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is the same flag overload as on the other amounts. With False it returns what
        ''' S48CR_AmmCompC1 without arguments returns.
        ''' </summary>
        Public ReadOnly Property S48CR_AmmCompC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S48CR_AmmCompC1Column), Me.dt750_184.S48CR_AmmCompC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S48CR_AmmCompC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S48CR_AmmCompC2Column), Me.dt750_184.S48CR_AmmCompC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S48CR_AmmCompC2Column), value, Me.dt750_184.S48CR_AmmCompC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S48CR_AmmCompC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S48CR_AmmCompC2Column), Me.dt750_184.S48CR_AmmCompC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S49CR_PerditeC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S49CR_PerditeC1Column), Me.dt750_184.S49CR_PerditeC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S49CR_PerditeC1Column), value, Me.dt750_184.S49CR_PerditeC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S49CR_PerditeC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S49CR_PerditeC1Column), Me.dt750_184.S49CR_PerditeC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S49CR_PerditeC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S49CR_PerditeC2Column), Me.dt750_184.S49CR_PerditeC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S49CR_PerditeC2Column), value, Me.dt750_184.S49CR_PerditeC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S49CR_PerditeC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S49CR_PerditeC2Column), Me.dt750_184.S49CR_PerditeC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This follows the same pair pattern. The getter and the flag overload read the same
        ''' column and differ only in the flag given to GetFieldlong.
        ''' </summary>
        Public Property S50CR_DifferC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S50CR_DifferC2Column), Me.dt750_184.S50CR_DifferC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S50CR_DifferC2Column), value, Me.dt750_184.S50CR_DifferC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S50CR_DifferC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S50CR_DifferC2Column), Me.dt750_184.S50CR_DifferC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S51CR_SvalC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S51CR_SvalC1Column), Me.dt750_184.S51CR_SvalC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S51CR_SvalC1Column), value, Me.dt750_184.S51CR_SvalC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S51CR_SvalC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S51CR_SvalC1Column), Me.dt750_184.S51CR_SvalC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S51CR_SvalC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S51CR_SvalC2Column), Me.dt750_184.S51CR_SvalC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S51CR_SvalC2Column), value, Me.dt750_184.S51CR_SvalC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S51CR_SvalC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S51CR_SvalC2Column), Me.dt750_184.S51CR_SvalC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S52CR_RisFinC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S52CR_RisFinC1Column), Me.dt750_184.S52CR_RisFinC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S52CR_RisFinC1Column), value, Me.dt750_184.S52CR_RisFinC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S52CR_RisFinC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S52CR_RisFinC1Column), Me.dt750_184.S52CR_RisFinC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S52CR_RisFinC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S52CR_RisFinC2Column), Me.dt750_184.S52CR_RisFinC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S52CR_RisFinC2Column), value, Me.dt750_184.S52CR_RisFinC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S52CR_RisFinC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S52CR_RisFinC2Column), Me.dt750_184.S52CR_RisFinC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S53CR_ValoreC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S53CR_ValoreC1Column), Me.dt750_184.S53CR_ValoreC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S53CR_ValoreC1Column), value, Me.dt750_184.S53CR_ValoreC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S53CR_ValoreC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S53CR_ValoreC1Column), Me.dt750_184.S53CR_ValoreC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Reads through this property always pass False as the sign flag to GetFieldlong.
        ''' </summary>
        Public Property S53CR_ValoreC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S53CR_ValoreC2Column), Me.dt750_184.S53CR_ValoreC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S53CR_ValoreC2Column), value, Me.dt750_184.S53CR_ValoreC2Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Only a read with the sign flag exists for this column. The property has no setter and no
        ''' parameterless form, so the row class cannot assign this value.
        ''' </summary>
        Public ReadOnly Property S53CR_ValoreC2(bolNegative As Boolean) As Long
            Get
                ' The flag is passed straight to GetFieldlong, together with the column name, so
                ' this read follows the same rule as the other sign-aware reads.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S53CR_ValoreC2Column), Me.dt750_184.S53CR_ValoreC2Column.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S54_c1Immobili column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S54_c1Immobili() As Long
            Get
                ' The parameterless getter always passes False for the sign flag, so reading
                ' S54_c1Immobili gives the same result as S54_c1Immobili(False).
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S54_c1ImmobiliColumn), Me.dt750_184.S54_c1ImmobiliColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S54_c1ImmobiliColumn
                ' Object is used so the current cell content can be held whatever it is, including
                ' DBNull.Value, which a DataRow returns for an empty cell.
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The setter never writes Value into the row directly. The column receives
                ' whatever oValue holds after SetField returns, so SetField must leave the new
                ' value in oValue. Reading the cell first lets SetField see the current content.
                ' If these steps were reordered, the cell would be written back with the old
                ' content.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Same column as the property above, but the caller picks the sign flag. This overload is
        ''' read-only, so writes always go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property S54_c1Immobili(bolNegative As Boolean) As Long
            Get
                ' Uses the same column and name as the parameterless getter; only the flag
                ' differs.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S54_c1ImmobiliColumn), Me.dt750_184.S54_c1ImmobiliColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S54_c2Immobili column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S54_c2Immobili() As Long
            Get
                ' Second column of the same item; it is independent of S54_c1Immobili, and neither
                ' setter touches the other cell.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S54_c2ImmobiliColumn), Me.dt750_184.S54_c2ImmobiliColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S54_c2ImmobiliColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The same read, SetField, write-back sequence as in S54_c1Immobili; the cell
                ' takes oValue as SetField leaves it.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the second column; passing False gives the same result as the
        ''' parameterless getter.
        ''' </summary>
        Public ReadOnly Property S54_c2Immobili(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S54_c2ImmobiliColumn), Me.dt750_184.S54_c2ImmobiliColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S55_c1AttiImmat column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S55_c1AttiImmat() As Long
            Get
                ' First column of the S55 item. Values are Long, so any whole number in the 64-bit
                ' range fits, but fractional amounts cannot be stored through this property.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S55_c1AttiImmatColumn), Me.dt750_184.S55_c1AttiImmatColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S55_c1AttiImmatColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The new value reaches the cell only through oValue after SetField; see
                ' S54_c1Immobili.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S55 first column; the flag is forwarded unchanged.
        ''' </summary>
        Public ReadOnly Property S55_c1AttiImmat(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S55_c1AttiImmatColumn), Me.dt750_184.S55_c1AttiImmatColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S55_c2AttiImmat column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S55_c2AttiImmat() As Long
            Get
                ' Second column of the S55 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S55_c2AttiImmatColumn), Me.dt750_184.S55_c2AttiImmatColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S55_c2AttiImmatColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell is overwritten with oValue as SetField leaves it.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S55 second column.
        ''' </summary>
        Public ReadOnly Property S55_c2AttiImmat(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S55_c2AttiImmatColumn), Me.dt750_184.S55_c2AttiImmatColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S56_c1AltreAtt column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S56_c1AltreAtt() As Long
            Get
                ' First column of the S56 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S56_c1AltreAttColumn), Me.dt750_184.S56_c1AltreAttColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S56_c1AltreAttColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The write-back below stores oValue as SetField leaves it, not Value.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S56 first column.
        ''' </summary>
        Public ReadOnly Property S56_c1AltreAtt(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S56_c1AltreAttColumn), Me.dt750_184.S56_c1AltreAttColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S56_c2AltreAtt column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S56_c2AltreAtt() As Long
            Get
                ' Second column of the S56 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S56_c2AltreAttColumn), Me.dt750_184.S56_c2AltreAttColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S56_c2AltreAttColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' Same ordering rule: read the cell, let SetField update oValue, then write oValue
                ' back.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S56 second column.
        ''' </summary>
        Public ReadOnly Property S56_c2AltreAtt(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S56_c2AltreAttColumn), Me.dt750_184.S56_c2AltreAttColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S57_c1Partec column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S57_c1Partec() As Long
            Get
                ' First column of the S57 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S57_c1PartecColumn), Me.dt750_184.S57_c1PartecColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S57_c1PartecColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S57 first column.
        ''' </summary>
        Public ReadOnly Property S57_c1Partec(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S57_c1PartecColumn), Me.dt750_184.S57_c1PartecColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S57_c2Partec column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S57_c2Partec() As Long
            Get
                ' Second column of the S57 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S57_c2PartecColumn), Me.dt750_184.S57_c2PartecColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S57_c2PartecColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S57 second column.
        ''' </summary>
        Public ReadOnly Property S57_c2Partec(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S57_c2PartecColumn), Me.dt750_184.S57_c2PartecColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S58_c1AltreAttFin column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S58_c1AltreAttFin() As Long
            Get
                ' First column of the S58 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S58_c1AltreAttFinColumn), Me.dt750_184.S58_c1AltreAttFinColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S58_c1AltreAttFinColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S58 first column.
        ''' </summary>
        Public ReadOnly Property S58_c1AltreAttFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S58_c1AltreAttFinColumn), Me.dt750_184.S58_c1AltreAttFinColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S58_c2AltreAttFin column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S58_c2AltreAttFin() As Long
            Get
                ' Second column of the S58 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S58_c2AltreAttFinColumn), Me.dt750_184.S58_c2AltreAttFinColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S58_c2AltreAttFinColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S58 second column.
        ''' </summary>
        Public ReadOnly Property S58_c2AltreAttFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S58_c2AltreAttFinColumn), Me.dt750_184.S58_c2AltreAttFinColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S59_c1ImpDiff column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S59_c1ImpDiff() As Long
            Get
                ' First column of the S59 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S59_c1ImpDiffColumn), Me.dt750_184.S59_c1ImpDiffColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S59_c1ImpDiffColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S59 first column.
        ''' </summary>
        Public ReadOnly Property S59_c1ImpDiff(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S59_c1ImpDiffColumn), Me.dt750_184.S59_c1ImpDiffColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S59_c2ImpDiff column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S59_c2ImpDiff() As Long
            Get
                ' Second column of the S59 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S59_c2ImpDiffColumn), Me.dt750_184.S59_c2ImpDiffColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S59_c2ImpDiffColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S59 second column.
        ''' </summary>
        Public ReadOnly Property S59_c2ImpDiff(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S59_c2ImpDiffColumn), Me.dt750_184.S59_c2ImpDiffColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S60_c1InvImm column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S60_c1InvImm() As Long
            Get
                ' First column of the S60 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S60_c1InvImmColumn), Me.dt750_184.S60_c1InvImmColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S60_c1InvImmColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S60 first column.
        ''' </summary>
        Public ReadOnly Property S60_c1InvImm(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S60_c1InvImmColumn), Me.dt750_184.S60_c1InvImmColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S60_c2InvImm column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S60_c2InvImm() As Long
            Get
                ' Second column of the S60 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S60_c2InvImmColumn), Me.dt750_184.S60_c2InvImmColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S60_c2InvImmColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S60 second column.
        ''' </summary>
        Public ReadOnly Property S60_c2InvImm(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S60_c2InvImmColumn), Me.dt750_184.S60_c2InvImmColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S61_c1Rim column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S61_c1Rim() As Long
            Get
                ' First column of the S61 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S61_c1RimColumn), Me.dt750_184.S61_c1RimColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S61_c1RimColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S61 first column.
        ''' </summary>
        Public ReadOnly Property S61_c1Rim(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S61_c1RimColumn), Me.dt750_184.S61_c1RimColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S61_c2Rim column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S61_c2Rim() As Long
            Get
                ' Second column of the S61 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S61_c2RimColumn), Me.dt750_184.S61_c2RimColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S61_c2RimColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S61 second column.
        ''' </summary>
        Public ReadOnly Property S61_c2Rim(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S61_c2RimColumn), Me.dt750_184.S61_c2RimColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S62_c1crediti column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S62_c1Crediti() As Long
            Get
                ' First column of the S62 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S62_c1CreditiColumn), Me.dt750_184.S62_c1CreditiColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S62_c1CreditiColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S62 first column.
        ''' </summary>
        Public ReadOnly Property S62_c1Crediti(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S62_c1CreditiColumn), Me.dt750_184.S62_c1CreditiColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S62_c2Crediti column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S62_c2Crediti() As Long
            Get
                ' Second column of the S62 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S62_c2CreditiColumn), Me.dt750_184.S62_c2CreditiColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S62_c2CreditiColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S62 second column.
        ''' </summary>
        Public ReadOnly Property S62_c2Crediti(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S62_c2CreditiColumn), Me.dt750_184.S62_c2CreditiColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S63_c1AttFin column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S63_c1AttFin() As Long
            Get
                ' First column of the S63 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S63_c1AttFinColumn), Me.dt750_184.S63_c1AttFinColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S63_c1AttFinColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S63 first column.
        ''' </summary>
        Public ReadOnly Property S63_c1AttFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S63_c1AttFinColumn), Me.dt750_184.S63_c1AttFinColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S63_c2AttFin column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S63_c2AttFin() As Long
            Get
                ' Second column of the S63 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S63_c2AttFinColumn), Me.dt750_184.S63_c2AttFinColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S63_c2AttFinColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S63 second column.
        ''' </summary>
        Public ReadOnly Property S63_c2AttFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S63_c2AttFinColumn), Me.dt750_184.S63_c2AttFinColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S64_c1FondiLiq column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S64_c1FondiLiq() As Long
            Get
                ' First column of the S64 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S64_c1FondiLiqColumn), Me.dt750_184.S64_c1FondiLiqColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S64_c1FondiLiqColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S64 first column; the flag is forwarded unchanged.
        ''' </summary>
        Public ReadOnly Property S64_c1FondiLiq(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S64_c1FondiLiqColumn), Me.dt750_184.S64_c1FondiLiqColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
End Class

Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_184Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '----------------------------------------------- Sezione C
        Public ReadOnly Property S74_c1Fondi(ByVal bolNegative As Boolean) As Long
            Get
                ' The column is passed twice: once to the DataRow indexer, which yields the
                ' current cell value or DBNull.Value, and once by name. GetFieldlong therefore
                ' receives both the raw value and the column name. For a row in the Deleted state
                ' the indexer throws DeletedRowInaccessibleException, so GetFieldlong never runs.
                ' The caller's bolNegative flag is forwarded unchanged.
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c1FondiColumn), Me.dt750_184.S74_c1FondiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S74_c2Fondi As Long
            Get
                ' The parameterless getter always passes False. It returns exactly what the
                ' bolNegative overload returns for False, so callers wanting the other form must
                ' call the overload.
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c2FondiColumn), Me.dt750_184.S74_c2FondiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' SetField receives the current cell value, read through the indexer, along with
                ' the new value and the column name. As with reads, a deleted row throws at the
                ' indexer before SetField is called.
                Me.SetField(Me(Me.dt750_184.S74_c2FondiColumn), Value, Me.dt750_184.S74_c2FondiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB allows a read/write property and a read-only property with the same name when one
        ''' takes a Boolean parameter. row.S74_c2Fondi binds to the read/write form and
        ''' row.S74_c2Fondi(True) binds to this one. Only the read/write form can be the target of
        ''' an assignment.
        ''' </summary>
        Public ReadOnly Property S74_c2Fondi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c2FondiColumn), Me.dt750_184.S74_c2FondiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S74_c3Fondi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c3FondiColumn), Me.dt750_184.S74_c3FondiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S74_c3FondiColumn), Value, Me.dt750_184.S74_c3FondiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S74_c3Fondi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c3FondiColumn), Me.dt750_184.S74_c3FondiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S74_c4Fondi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c4FondiColumn), Me.dt750_184.S74_c4FondiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S74_c4FondiColumn), Value, Me.dt750_184.S74_c4FondiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S74_c4Fondi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c4FondiColumn), Me.dt750_184.S74_c4FondiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here on, each amount repeats the same three-part pattern: getter with False, setter
        ''' through SetField, and a read-only overload that forwards the flag. A new amount needs
        ''' all three to behave like the others.
        ''' </summary>
        Public Property S75_c1Debiti As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S75_c1DebitiColumn), Me.dt750_184.S75_c1DebitiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S75_c1DebitiColumn), Value, Me.dt750_184.S75_c1DebitiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S75_c1Debiti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S75_c1DebitiColumn), Me.dt750_184.S75_c1DebitiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S75_c2Debiti As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S75_c2DebitiColumn), Me.dt750_184.S75_c2DebitiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S75_c2DebitiColumn), Value, Me.dt750_184.S75_c2DebitiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S75_c2Debiti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S75_c2DebitiColumn), Me.dt750_184.S75_c2DebitiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S76_c1Finanz As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S76_c1FinanzColumn), Me.dt750_184.S76_c1FinanzColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S76_c1FinanzColumn), Value, Me.dt750_184.S76_c1FinanzColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S76_c1Finanz(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S76_c1FinanzColumn), Me.dt750_184.S76_c1FinanzColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S76_c2Finanz As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S76_c2FinanzColumn), Me.dt750_184.S76_c2FinanzColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S76_c2FinanzColumn), Value, Me.dt750_184.S76_c2FinanzColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S76_c2Finanz(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S76_c2FinanzColumn), Me.dt750_184.S76_c2FinanzColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S77_c1Anticipi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S77_c1AnticipiColumn), Me.dt750_184.S77_c1AnticipiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S77_c1AnticipiColumn), Value, Me.dt750_184.S77_c1AnticipiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S77_c1Anticipi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S77_c1AnticipiColumn), Me.dt750_184.S77_c1AnticipiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S77_c2Anticipi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S77_c2AnticipiColumn), Me.dt750_184.S77_c2AnticipiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S77_c2AnticipiColumn), Value, Me.dt750_184.S77_c2AnticipiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S77_c2Anticipi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S77_c2AnticipiColumn), Me.dt750_184.S77_c2AnticipiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S78_c1Passivita As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S78_c1PassivitaColumn), Me.dt750_184.S78_c1PassivitaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S78_c1PassivitaColumn), Value, Me.dt750_184.S78_c1PassivitaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S78_c1Passivita(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S78_c1PassivitaColumn), Me.dt750_184.S78_c1PassivitaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S78_c2Passivita As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S78_c2PassivitaColumn), Me.dt750_184.S78_c2PassivitaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S78_c2PassivitaColumn), Value, Me.dt750_184.S78_c2PassivitaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S78_c2Passivita(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S78_c2PassivitaColumn), Me.dt750_184.S78_c2PassivitaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S79Ricavi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S79RicaviColumn), Me.dt750_184.S79RicaviColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S79RicaviColumn), Value, Me.dt750_184.S79RicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S79Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S79RicaviColumn), Me.dt750_184.S79RicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S80AltriRic As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S80AltriRicColumn), Me.dt750_184.S80AltriRicColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S80AltriRicColumn), Value, Me.dt750_184.S80AltriRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S80AltriRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S80AltriRicColumn), Me.dt750_184.S80AltriRicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S81VarRimanenze As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S81VarRimanenzeColumn), Me.dt750_184.S81VarRimanenzeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S81VarRimanenzeColumn), Value, Me.dt750_184.S81VarRimanenzeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S81VarRimanenze(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S81VarRimanenzeColumn), Me.dt750_184.S81VarRimanenzeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S82MateriePrime As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S82MateriePrimeColumn), Me.dt750_184.S82MateriePrimeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S82MateriePrimeColumn), Value, Me.dt750_184.S82MateriePrimeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S82MateriePrime(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S82MateriePrimeColumn), Me.dt750_184.S82MateriePrimeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S83CostiDip As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S83CostiDipColumn), Me.dt750_184.S83CostiDipColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S83CostiDipColumn), Value, Me.dt750_184.S83CostiDipColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S83CostiDip(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S83CostiDipColumn), Me.dt750_184.S83CostiDipColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S84SvalAmm As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S84SvalAmmColumn), Me.dt750_184.S84SvalAmmColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S84SvalAmmColumn), Value, Me.dt750_184.S84SvalAmmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S84SvalAmm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S84SvalAmmColumn), Me.dt750_184.S84SvalAmmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S85AltriCosti As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S85AltriCostiColumn), Me.dt750_184.S85AltriCostiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S85AltriCostiColumn), Value, Me.dt750_184.S85AltriCostiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S85AltriCosti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S85AltriCostiColumn), Me.dt750_184.S85AltriCostiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The setter stores whatever is assigned. This accessor does not derive the value from the
        ''' amounts above it, so it changes only when it is assigned.
        ''' </summary>
        Public Property S86CostiTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S86CostiTotColumn), Me.dt750_184.S86CostiTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S86CostiTotColumn), Value, Me.dt750_184.S86CostiTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S86CostiTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S86CostiTotColumn), Me.dt750_184.S86CostiTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like the total above, this value is stored as assigned and not recomputed here. Changing
        ''' any other amount in the row leaves it as it was.
        ''' </summary>
        Public Property S87RisGestOp As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S87RisGestOpColumn), Me.dt750_184.S87RisGestOpColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S87RisGestOpColumn), Value, Me.dt750_184.S87RisGestOpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S87RisGestOp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S87RisGestOpColumn), Me.dt750_184.S87RisGestOpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S88RicaviDest As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S88RicaviDestColumn), Me.dt750_184.S88RicaviDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S88RicaviDestColumn), Value, Me.dt750_184.S88RicaviDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S88RicaviDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S88RicaviDestColumn), Me.dt750_184.S88RicaviDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S89CostiDest As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S89CostiDestColumn), Me.dt750_184.S89CostiDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S89CostiDestColumn), Value, Me.dt750_184.S89CostiDestColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_184
    Inherits DataSetBase

    Partial Public Class _750_184Row
        Inherits DataRowBase



        ''' <summary>
        ''' Short fields have no bolNegative overload. GetFieldShort receives only the cell and the
        ''' column name, so no sign option exists for them here.
        ''' </summary>
        Public Property S122InvDiretto() As Short
            Get
                ' The row does no conversion or checking of bridator own. Both the current cell value
                ' and the column name go to the base helper, so whatever comes back for an empty
                ' cell is decided there, not in this class.
                Return Me.GetFieldShort(Me(dt750_184.S122InvDirettoColumn), dt750_184.S122InvDirettoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The value is passed through unchanged together with the column name. This class
                ' applies no range, sign or format check before SetField.
                Me.SetField(Me(dt750_184.S122InvDirettoColumn), Value, dt750_184.S122InvDirettoColumn.ColumnName)
            End Set
        End Property
        Public Property S122TipoStartUp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S122TipoStartUpColumn), dt750_184.S122TipoStartUpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S122TipoStartUpColumn), Value, dt750_184.S122TipoStartUpColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' String field read and written through GetFieldString and SetField as given. No length or
        ''' content rule is applied in this class.
        ''' </summary>
        Public Property S122Trasparenza() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S122TrasparenzaColumn), dt750_184.S122TrasparenzaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S122TrasparenzaColumn), Value, dt750_184.S122TrasparenzaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Amount field. The plain getter always passes False as the negative flag, so
        ''' S122Investimento and S122Investimento(False) return the same value.
        ''' </summary>
        Public Property S122Investimento() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S122InvestimentoColumn), dt750_184.S122InvestimentoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S122InvestimentoColumn), Value, dt750_184.S122InvestimentoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' ReadOnly overload that hands the caller's flag to GetFieldLong unchanged. It has no
        ''' setter, so every write goes through the parameterless S122Investimento, whatever flag
        ''' the value is later read with.
        ''' </summary>
        Public ReadOnly Property S122Investimento(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S122InvestimentoColumn), dt750_184.S122InvestimentoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Follows the S122Investimento pattern. The plain getter reads with the flag False, and
        ''' writes go only through this property.
        ''' </summary>
        Public Property S122Detrazione() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S122DetrazioneColumn), dt750_184.S122DetrazioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S122DetrazioneColumn), Value, dt750_184.S122DetrazioneColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S122Detrazione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S122DetrazioneColumn), dt750_184.S122DetrazioneColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S123 repeats the S122 fields and adds CodFis and IdEst ahead of them. Like-named fields
        ''' in the two groups use the same type and helper, and a change to one should be mirrored
        ''' in the other.
        ''' </summary>
        Public Property S123CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S123CodFisColumn), dt750_184.S123CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S123CodFisColumn), Value, dt750_184.S123CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S123IdEst() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S123IdEstColumn), dt750_184.S123IdEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S123IdEstColumn), Value, dt750_184.S123IdEstColumn.ColumnName)
            End Set
        End Property
        Public Property S123InvDiretto() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S123InvDirettoColumn), dt750_184.S123InvDirettoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S123InvDirettoColumn), Value, dt750_184.S123InvDirettoColumn.ColumnName)
            End Set
        End Property
        Public Property S123TipoStartUp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S123TipoStartUpColumn), dt750_184.S123TipoStartUpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S123TipoStartUpColumn), Value, dt750_184.S123TipoStartUpColumn.ColumnName)
            End Set
        End Property
        Public Property S123Trasparenza() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S123TrasparenzaColumn), dt750_184.S123TrasparenzaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S123TrasparenzaColumn), Value, dt750_184.S123TrasparenzaColumn.ColumnName)
            End Set
        End Property
        Public Property S123Investimento() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S123InvestimentoColumn), dt750_184.S123InvestimentoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S123InvestimentoColumn), Value, dt750_184.S123InvestimentoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S123Investimento(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S123InvestimentoColumn), dt750_184.S123InvestimentoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S123Detrazione() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S123DetrazioneColumn), dt750_184.S123DetrazioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S123DetrazioneColumn), Value, dt750_184.S123DetrazioneColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S123Detrazione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S123DetrazioneColumn), dt750_184.S123DetrazioneColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S124 is a single amount with no companion fields in this row. It still follows the plain
        ''' getter plus flagged read-only overload pattern.
        ''' </summary>
        Public Property S124() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S124Column), dt750_184.S124Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S124Column), Value, dt750_184.S124Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S124Column), dt750_184.S124Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S130, S131 and S132 each expose the same six fields with the same types: code, period,
        ''' count, two amounts and CodFis. A change to one group's accessors normally has to be
        ''' repeated in the other two.
        ''' </summary>
        Public Property S130CodZFU() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S130CodZFUColumn), dt750_184.S130CodZFUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S130CodZFUColumn), Value, dt750_184.S130CodZFUColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Like the other Short fields, PerImp and Dip are read with no sign flag. Only the Long
        ''' amounts offer the bolNegative variant.
        ''' </summary>
        Public Property S130PerImp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S130PerImpColumn), dt750_184.S130PerImpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S130PerImpColumn), Value, dt750_184.S130PerImpColumn.ColumnName)
            End Set
        End Property
        Public Property S130Dip() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S130DipColumn), dt750_184.S130DipColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S130DipColumn), Value, dt750_184.S130DipColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' ReddZFU and ReddFruito are separate columns. Nothing in this row links them or checks
        ''' one against the other, so any limit between the two amounts must be enforced by the
        ''' caller.
        ''' </summary>
        Public Property S130ReddZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S130ReddZFUColumn), dt750_184.S130ReddZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S130ReddZFUColumn), Value, dt750_184.S130ReddZFUColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same pairing as the other amounts: the plain getter fixes the flag at False, and this
        ''' overload forwards the caller's flag.
        ''' </summary>
        Public ReadOnly Property S130ReddZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S130ReddZFUColumn), dt750_184.S130ReddZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S130ReddFruito() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S130ReddFruitoColumn), dt750_184.S130ReddFruitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S130ReddFruitoColumn), Value, dt750_184.S130ReddFruitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S130ReddFruito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S130ReddFruitoColumn), dt750_184.S130ReddFruitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S130CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S130CodFisColumn), dt750_184.S130CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S130CodFisColumn), Value, dt750_184.S130CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S131CodZFU() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S131CodZFUColumn), dt750_184.S131CodZFUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S131CodZFUColumn), Value, dt750_184.S131CodZFUColumn.ColumnName)
            End Set
        End Property
        Public Property S131PerImp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S131PerImpColumn), dt750_184.S131PerImpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S131PerImpColumn), Value, dt750_184.S131PerImpColumn.ColumnName)
            End Set
        End Property
        Public Property S131Dip() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S131DipColumn), dt750_184.S131DipColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S131DipColumn), Value, dt750_184.S131DipColumn.ColumnName)
            End Set
        End Property
        Public Property S131ReddZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S131ReddZFUColumn), dt750_184.S131ReddZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S131ReddZFUColumn), Value, dt750_184.S131ReddZFUColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S131ReddZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S131ReddZFUColumn), dt750_184.S131ReddZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S131ReddFruito() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S131ReddFruitoColumn), dt750_184.S131ReddFruitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S131ReddFruitoColumn), Value, dt750_184.S131ReddFruitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S131ReddFruito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S131ReddFruitoColumn), dt750_184.S131ReddFruitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S131CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S131CodFisColumn), dt750_184.S131CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S131CodFisColumn), Value, dt750_184.S131CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S132CodZFU() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S132CodZFUColumn), dt750_184.S132CodZFUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S132CodZFUColumn), Value, dt750_184.S132CodZFUColumn.ColumnName)
            End Set
        End Property
        Public Property S132PerImp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S132PerImpColumn), dt750_184.S132PerImpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S132PerImpColumn), Value, dt750_184.S132PerImpColumn.ColumnName)
            End Set
        End Property
        Public Property S132Dip() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S132DipColumn), dt750_184.S132DipColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S132DipColumn), Value, dt750_184.S132DipColumn.ColumnName)
            End Set
        End Property
        Public Property S132ReddZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S132ReddZFUColumn), dt750_184.S132ReddZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S132ReddZFUColumn), Value, dt750_184.S132ReddZFUColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S132ReddZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S132ReddZFUColumn), dt750_184.S132ReddZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S132ReddFruito() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S132ReddFruitoColumn), dt750_184.S132ReddFruitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S132ReddFruitoColumn), Value, dt750_184.S132ReddFruitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S132ReddFruito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S132ReddFruitoColumn), dt750_184.S132ReddFruitoColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_184
    Inherits DataSetBase
    Partial Public Class _750_184Row
        Inherits DataRowBase

        ''' <summary>
        ''' String columns are read through GetFieldString and written through SetField. Both
        ''' receive the row's value for the column and the column's name. Setters pass Value
        ''' unchanged, so any conversion or validation belongs to the base helpers.
        ''' </summary>
        Public Property S132CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S132CodFisColumn), dt750_184.S132CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S132CodFisColumn), Value, dt750_184.S132CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S133CodZFU() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S133CodZFUColumn), dt750_184.S133CodZFUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S133CodZFUColumn), Value, dt750_184.S133CodZFUColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' S133PerImp and S133Dip are typed Short, so they hold only -32768 to 32767. A caller
        ''' holding an Integer must narrow it first, and CShort throws an OverflowException above
        ''' 32767, for example with 40000.
        ''' </summary>
        Public Property S133PerImp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S133PerImpColumn), dt750_184.S133PerImpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S133PerImpColumn), Value, dt750_184.S133PerImpColumn.ColumnName)
            End Set
        End Property
        Public Property S133Dip() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S133DipColumn), dt750_184.S133DipColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S133DipColumn), Value, dt750_184.S133DipColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Each Long amount has two forms. This read-write form always passes False as the
        ''' negative-handling flag. The ReadOnly overload that follows passes the caller's flag for
        ''' the same column, so S133ReddZFU and S133ReddZFU(False) return the same result.
        ''' </summary>
        Public Property S133ReddZFU() As Long
            Get
                ' The literal False here must stay in step with the default the overloads are
                ' expected to mirror. Changing it alters every caller that uses the parameterless
                ' form.
                Return Me.GetFieldlong(Me(dt750_184.S133ReddZFUColumn), dt750_184.S133ReddZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The flag applies only when reading. Writes store Value as given, so a negative
                ' amount is kept as negative regardless of how later reads handle it.
                Me.SetField(Me(dt750_184.S133ReddZFUColumn), Value, dt750_184.S133ReddZFUColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload is ReadOnly because it exists only to choose the negative handling.
        ''' Assignments must use the parameterless property, since Visual Basic resolves the setter
        ''' by the argument list.
        ''' </summary>
        Public ReadOnly Property S133ReddZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S133ReddZFUColumn), dt750_184.S133ReddZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S133ReddFruito() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S133ReddFruitoColumn), dt750_184.S133ReddFruitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S133ReddFruitoColumn), Value, dt750_184.S133ReddFruitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S133ReddFruito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S133ReddFruitoColumn), dt750_184.S133ReddFruitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S133CodFis is a separate column from S132CodFis above. The two have matching shapes, so
        ''' check the column name when copying one block to make another.
        ''' </summary>
        Public Property S133CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S133CodFisColumn), dt750_184.S133CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S133CodFisColumn), Value, dt750_184.S133CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S134ReddEsRF_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRF_ZColumn), dt750_184.S134ReddEsRF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134ReddEsRF_ZColumn), Value, dt750_184.S134ReddEsRF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134ReddEsRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRF_ZColumn), dt750_184.S134ReddEsRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134ReddEsRG_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRG_ZColumn), dt750_184.S134ReddEsRG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134ReddEsRG_ZColumn), Value, dt750_184.S134ReddEsRG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134ReddEsRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRG_ZColumn), dt750_184.S134ReddEsRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134ReddEsRH_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRH_ZColumn), dt750_184.S134ReddEsRH_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134ReddEsRH_ZColumn), Value, dt750_184.S134ReddEsRH_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134ReddEsRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRH_ZColumn), dt750_184.S134ReddEsRH_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134ReddEsRE_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRE_ZColumn), dt750_184.S134ReddEsRE_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134ReddEsRE_ZColumn), Value, dt750_184.S134ReddEsRE_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134ReddEsRE_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRE_ZColumn), dt750_184.S134ReddEsRE_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134PerdRF_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRF_ZColumn), dt750_184.S134PerdRF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdRF_ZColumn), Value, dt750_184.S134PerdRF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRF_ZColumn), dt750_184.S134PerdRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134PerdRG_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRG_ZColumn), dt750_184.S134PerdRG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdRG_ZColumn), Value, dt750_184.S134PerdRG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRG_ZColumn), dt750_184.S134PerdRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134PerdRH_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRH_ZColumn), dt750_184.S134PerdRH_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdRH_ZColumn), Value, dt750_184.S134PerdRH_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRH_ZColumn), dt750_184.S134PerdRH_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Unlike bridator RF, RG and RH siblings, this loss column has no _Z suffix. Code that builds
        ''' member or column names from a pattern would not find S134PerdRE_Z.
        ''' </summary>
        Public Property S134PerdRE() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdREColumn), dt750_184.S134PerdREColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdREColumn), Value, dt750_184.S134PerdREColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRE(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdREColumn), dt750_184.S134PerdREColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S134PerdRHDiCuiIll_Z has bridator own column, separate from S134PerdRH_Z. Writing one does
        ''' not change the other, so any relation between the two amounts must be kept by the
        ''' callers.
        ''' </summary>
        Public Property S134PerdRHDiCuiIll_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRHDiCuiIll_ZColumn), dt750_184.S134PerdRHDiCuiIll_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdRHDiCuiIll_ZColumn), Value, dt750_184.S134PerdRHDiCuiIll_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRHDiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRHDiCuiIll_ZColumn), dt750_184.S134PerdRHDiCuiIll_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The S135 entity fields A to E and contract fields A and B are stored as strings. Numeric
        ''' or coded content is not converted here, so callers compare and format it as text.
        ''' </summary>
        Public Property S135_Ent_A() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_AColumn), dt750_184.S135_Ent_AColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_AColumn), Value, dt750_184.S135_Ent_AColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Ent_B() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_BColumn), dt750_184.S135_Ent_BColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_BColumn), Value, dt750_184.S135_Ent_BColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Ent_C() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_CColumn), dt750_184.S135_Ent_CColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_CColumn), Value, dt750_184.S135_Ent_CColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Ent_D() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_DColumn), dt750_184.S135_Ent_DColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_DColumn), Value, dt750_184.S135_Ent_DColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Ent_E() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_EColumn), dt750_184.S135_Ent_EColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_EColumn), Value, dt750_184.S135_Ent_EColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The contract fields follow the same pattern as the entity fields. Each one uses only bridator
        ''' own column, so filling one letter leaves the others untouched.
        ''' </summary>
        Public Property S135_Cont_A() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Cont_AColumn), dt750_184.S135_Cont_AColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Cont_AColumn), Value, dt750_184.S135_Cont_AColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Cont_B() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Cont_BColumn), dt750_184.S135_Cont_BColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Cont_BColumn), Value, dt750_184.S135_Cont_BColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' S135_c1, S135_c2 and S135_c4 are plain string columns. Their names are used as they
        ''' stand in the table, so renaming a property does not rename the column it reads.
        ''' </summary>
        Public Property S135_c1() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c1Column), dt750_184.S135_c1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c1Column), Value, dt750_184.S135_c1Column.ColumnName)
            End Set
        End Property
        Public Property S135_c2() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c2Column), dt750_184.S135_c2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c2Column), Value, dt750_184.S135_c2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The three S135_c3 fields, ComLeg, ProLeg and IndLeg, are independent string columns that
        ''' share the c3 prefix. Setting one of them never clears or fills the other two.
        ''' </summary>
        Public Property S135_c3_ComLeg() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c3_ComLegColumn), dt750_184.S135_c3_ComLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c3_ComLegColumn), Value, dt750_184.S135_c3_ComLegColumn.ColumnName)
            End Set
        End Property
        Public Property S135_c3_ProLeg() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c3_ProLegColumn), dt750_184.S135_c3_ProLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c3_ProLegColumn), Value, dt750_184.S135_c3_ProLegColumn.ColumnName)
            End Set
        End Property
        Public Property S135_c3_IndLeg() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c3_IndLegColumn), dt750_184.S135_c3_IndLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c3_IndLegColumn), Value, dt750_184.S135_c3_IndLegColumn.ColumnName)
            End Set
        End Property
        Public Property S135_c4() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c4Column), dt750_184.S135_c4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c4Column), Value, dt750_184.S135_c4Column.ColumnName)
            End Set
        End Property
    End Class
End Class

Partial Public Class ds750_184
    Inherits DataSetBase


  Partial Public Class _750_184Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each accessor passes the same column twice, once as the row value and once for bridator
        ''' ColumnName. A property added or edited here must use one column in both places, or it
        ''' reads one field while naming another.
        ''' </summary>
        Public Property S402Ass_ImprUnica() As String
            Get
                Return GetFieldString(Me(dt750_184.S402Ass_ImprUnicaColumn), dt750_184.S402Ass_ImprUnicaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402Ass_ImprUnicaColumn), value, dt750_184.S402Ass_ImprUnicaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The six VAT number fields are independent columns. Nothing here keeps them unique,
        ''' ordered or free of gaps, so a caller filling them in sequence must handle empty slots
        ''' and repeated values itself.
        ''' </summary>
        Public Property S402ParIva1() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva1Column), dt750_184.S402ParIva1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva1Column), value, dt750_184.S402ParIva1Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva2() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva2Column), dt750_184.S402ParIva2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva2Column), value, dt750_184.S402ParIva2Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva3() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva3Column), dt750_184.S402ParIva3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva3Column), value, dt750_184.S402ParIva3Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva4() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva4Column), dt750_184.S402ParIva4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva4Column), value, dt750_184.S402ParIva4Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva5() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva5Column), dt750_184.S402ParIva5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva5Column), value, dt750_184.S402ParIva5Column.ColumnName)
            End Set
        End Property

        Public Property S402ParIva6() As String
            Get
                Return GetFieldString(Me(dt750_184.S402ParIva6Column), dt750_184.S402ParIva6Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S402ParIva6Column), value, dt750_184.S402ParIva6Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short column. A caller holding an Integer or Long code must narrow it first, and values
        ''' outside -32768 to 32767 fail at that conversion instead of reaching the row.
        ''' </summary>
        Public Property S410Codice() As Short
            Get
                Return GetFieldShort(Me(dt750_184.S410CodiceColumn), dt750_184.S410CodiceColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_184.S410CodiceColumn), value, dt750_184.S410CodiceColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Amount columns come in pairs: this read-write property and a read-only overload of the
        ''' same name taking bolNegative. The parameterless getter is that overload with the flag
        ''' fixed to False, so S410Importo and S410Importo(False) always return the same value. The
        ''' setter takes no flag, so bolNegative only affects reads.
        ''' </summary>
        Public Property S410Importo() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S410ImportoColumn), dt750_184.S410ImportoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S410ImportoColumn), value, dt750_184.S410ImportoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB picks between the two S410Importo properties by argument count; a caller that needs
        ''' the other negative handling must use this form explicitly, and all writes still go
        ''' through the parameterless property.
        ''' </summary>
        Public ReadOnly Property S410Importo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S410ImportoColumn), dt750_184.S410ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' S411c1, S411c2, S411c3 and S411 are four stored columns. This row does not compute S411
        ''' from the three parts, so changing a part leaves S411 as it was; keeping them consistent
        ''' is up to the caller.
        ''' </summary>
        Public Property S411c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c1Column), dt750_184.S411c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S411c1Column), value, dt750_184.S411c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S411c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c1Column), dt750_184.S411c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S411c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c2Column), dt750_184.S411c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S411c2Column), value, dt750_184.S411c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S411c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c2Column), dt750_184.S411c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S411c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c3Column), dt750_184.S411c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S411c3Column), value, dt750_184.S411c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S411c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411c3Column), dt750_184.S411c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S411() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411Column), dt750_184.S411Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S411Column), value, dt750_184.S411Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S411(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S411Column), dt750_184.S411Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text field stored among amount columns; it goes through GetFieldString, so it is not
        ''' subject to the bolNegative handling the amounts have.
        ''' </summary>
        Public Property S490() As String
            Get
                Return GetFieldString(Me(dt750_184.S490Column), dt750_184.S490Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S490Column), value, dt750_184.S490Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' S493c1 to S493c3 are likewise read and written one by one, with no total or cross-check
        ''' kept here.
        ''' </summary>
        Public Property S493c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c1Column), dt750_184.S493c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S493c1Column), value, dt750_184.S493c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S493c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c1Column), dt750_184.S493c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S493c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c2Column), dt750_184.S493c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S493c2Column), value, dt750_184.S493c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S493c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c2Column), dt750_184.S493c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S493c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c3Column), dt750_184.S493c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S493c3Column), value, dt750_184.S493c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S493c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S493c3Column), dt750_184.S493c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S530 cost categories and the S531 ones further down are parallel columns with no
        ''' totals held in this row. S531 exposes only Beni, Personale and Ammortamenti, so code
        ''' that walks both groups together cannot assume the same set of fields.
        ''' </summary>
        Public Property S530Beni() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530BeniColumn), dt750_184.S530BeniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530BeniColumn), value, dt750_184.S530BeniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530BeniColumn), dt750_184.S530BeniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S530Personale() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530PersonaleColumn), dt750_184.S530PersonaleColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530PersonaleColumn), value, dt750_184.S530PersonaleColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530Personale(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530PersonaleColumn), dt750_184.S530PersonaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S530Ammortamenti() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530AmmortamentiColumn), dt750_184.S530AmmortamentiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530AmmortamentiColumn), value, dt750_184.S530AmmortamentiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530Ammortamenti(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530AmmortamentiColumn), dt750_184.S530AmmortamentiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S530AltriCosti() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530AltriCostiColumn), dt750_184.S530AltriCostiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530AltriCostiColumn), value, dt750_184.S530AltriCostiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530AltriCosti(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530AltriCostiColumn), dt750_184.S530AltriCostiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S530CostiExtra() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530CostiExtraColumn), dt750_184.S530CostiExtraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S530CostiExtraColumn), value, dt750_184.S530CostiExtraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S530CostiExtra(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S530CostiExtraColumn), dt750_184.S530CostiExtraColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Supplier tax code kept as text; this property adds no format or length check of bridator own
        ''' beyond what SetField does.
        ''' </summary>
        Public Property S530CodFisForn() As String
            Get
                Return GetFieldString(Me(dt750_184.S530CodFisFornColumn), dt750_184.S530CodFisFornColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S530CodFisFornColumn), value, dt750_184.S530CodFisFornColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Text field read and written as given, with no read-only variant, unlike the amount
        ''' columns around it.
        ''' </summary>
        Public Property S530Comma10b() As String
            Get
                Return GetFieldString(Me(dt750_184.S530Comma10bColumn), dt750_184.S530Comma10bColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_184.S530Comma10bColumn), value, dt750_184.S530Comma10bColumn.ColumnName)
            End Set
        End Property

        Public Property S531Beni() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531BeniColumn), dt750_184.S531BeniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S531BeniColumn), value, dt750_184.S531BeniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S531Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531BeniColumn), dt750_184.S531BeniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S531Personale() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531PersonaleColumn), dt750_184.S531PersonaleColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S531PersonaleColumn), value, dt750_184.S531PersonaleColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S531Personale(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531PersonaleColumn), dt750_184.S531PersonaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S531Ammortamenti() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531AmmortamentiColumn), dt750_184.S531AmmortamentiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_184.S531AmmortamentiColumn), value, dt750_184.S531AmmortamentiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S531Ammortamenti(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S531AmmortamentiColumn), dt750_184.S531AmmortamentiColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class
End Class
