Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class X813RNDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

#Region "Init Class"
        ''' <summary>
        ''' Builds every column of the table in a fixed order. Columns.Add appends, so the order of
        ''' the calls below sets each column's ordinal. Any code that reads columns by index depends
        ''' on this sequence. A second call on the same instance adds columns with names that
        ''' already exist, which makes Columns.Add throw DuplicateNameException, so this must run
        ''' once per table.
        ''' </summary>
        Private Sub InitClass()
            ' The expression argument is Nothing, so the column holds stored values and is never
            ' computed. MappingType.Element writes it as a child element when the DataSet is
            ' serialized to XML. No MaxLength is set, so this text column keeps the default of -1
            ' and accepts a string of any length, which matches bridator ExtLenCampoOrg of 0.
            Me.dcX813_DB7502024TCO = New DataColumn("X813_DB7502024TCO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ExtendedProperties is a Hashtable-based collection. Add throws ArgumentException if
            ' the key is already present, and lookups by key are case-sensitive. Readers must
            ' therefore use exactly these spellings: ExtTipoCampoOrg, ExtLenCampoOrg, ExtLenDec,
            ' ExtTipoValidita and ExtDescrizioneOrg. The numeric values are stored as boxed
            ' Integer.
            Me.dcX813_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            Me.dcX813_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            ' ExtLenDec is 2 on every column, including text, date and boolean columns. A reader
            ' cannot use bridator presence alone to tell whether a column holds decimals.
            Me.dcX813_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "QUADRO RN - OP./DET.REDD.IMP.(Contab.)")
            ' The field is assigned before the column is added, so the typed member and the entry
            ' in Columns are the same DataColumn instance.
            Me.Columns.Add(Me.dcX813_DB7502024TCO)
            Me.dcX813_FLAG = New DataColumn("X813_FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is enforced when a value is assigned. A string longer than the limit makes
            ' the assignment throw ArgumentException. The value is not truncated.
            Me.dcX813_FLAG.MaxLength = 1
            Me.dcX813_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            Me.dcX813_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX813_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            Me.Columns.Add(Me.dcX813_FLAG)
            ' Several columns whose descriptions mark them as key fields follow. This method sets
            ' no PrimaryKey and no unique constraint, so the table built here accepts rows that
            ' repeat the same key values.
            Me.dcX813_Chiave = New DataColumn("X813_Chiave", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX813_Chiave.MaxLength = 2
            Me.dcX813_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX813_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX813_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            Me.Columns.Add(Me.dcX813_Chiave)
            Me.dcX813_CodFis = New DataColumn("X813_CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX813_CodFis.MaxLength = 11
            Me.dcX813_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX813_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX813_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            Me.Columns.Add(Me.dcX813_CodFis)
            Me.dcX813_SubIns = New DataColumn("X813_SubIns", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX813_SubIns.MaxLength = 1
            Me.dcX813_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX813_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX813_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            Me.Columns.Add(Me.dcX813_SubIns)
            ' The period dates are stored as DateTime. The ExtLenCampoOrg of 8 below describes the
            ' length of the field in the other format only. It places no limit on the DateTime
            ' value.
            Me.dcX813_IniPer = New DataColumn("X813_IniPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.dcX813_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX813_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            Me.Columns.Add(Me.dcX813_IniPer)
            Me.dcX813_FinPer = New DataColumn("X813_FinPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.dcX813_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX813_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            Me.Columns.Add(Me.dcX813_FinPer)
            ' This column is typed Boolean, while bridator ExtTipoCampoOrg of 4 and ExtLenCampoOrg of 1
            ' match the one-character key columns. The column itself can hold only True, False or
            ' DBNull, never a character.
            Me.dcX813_Simulazione = New DataColumn("X813_Simulazione", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            ' With this default, a new row starts at False instead of DBNull. This is the only
            ' column here with a default. Every other column, including the amounts, starts as
            ' DBNull on a new row, not as zero or an empty string.
            Me.dcX813_Simulazione.DefaultValue = False
            Me.dcX813_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX813_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX813_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            Me.Columns.Add(Me.dcX813_Simulazione)
            ' TipoDich and A_TipoTras hold one character each. Assigning a two-character string
            ' throws, while an empty string fits.
            Me.dcX813_TipoDich = New DataColumn("X813_TipoDich", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX813_TipoDich.MaxLength = 1
            Me.dcX813_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX813_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            Me.Columns.Add(Me.dcX813_TipoDich)
            Me.dcX813_A_TipoTras = New DataColumn("X813_A_TipoTras", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A_TipoTras.MaxLength = 1
            Me.dcX813_A_TipoTras.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A_TipoTras.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX813_A_TipoTras.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A_TipoTras.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A_TipoTras.ExtendedProperties.Add("ExtDescrizioneOrg", "Tipo trasferimento")
            Me.Columns.Add(Me.dcX813_A_TipoTras)
            ' The day count is stored as text limited to 3 characters, not as a number. "365"
            ' fits, but "1000" makes the assignment throw. Text comparison and sorting order "100"
            ' before "99".
            Me.dcX813_A2021_GG = New DataColumn("X813_A2021_GG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_GG.MaxLength = 3
            Me.dcX813_A2021_GG.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_GG.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX813_A2021_GG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_GG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_GG.ExtendedProperties.Add("ExtDescrizioneOrg", "Giorni")
            Me.Columns.Add(Me.dcX813_A2021_GG)
            ' DataColumn applies no precision or scale to Decimal columns. The ExtLenCampoOrg of
            ' 12 and ExtLenDec of 2 below are metadata only. Any Decimal value, including ones
            ' with more than two decimal places, is accepted as it is.
            Me.dcX813_A2021_Beni = New DataColumn("X813_A2021_Beni", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_Beni.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_Beni.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2021_Beni.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_Beni.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_Beni.ExtendedProperties.Add("ExtDescrizioneOrg", "Titoli e crediti")
            Me.Columns.Add(Me.dcX813_A2021_Beni)
            Me.dcX813_A2021_Imm = New DataColumn("X813_A2021_Imm", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_Imm.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_Imm.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2021_Imm.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_Imm.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_Imm.ExtendedProperties.Add("ExtDescrizioneOrg", "Immobili ed altri beni")
            Me.Columns.Add(Me.dcX813_A2021_Imm)
            Me.dcX813_A2021_ImmA10 = New DataColumn("X813_A2021_ImmA10", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_ImmA10.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_ImmA10.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2021_ImmA10.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_ImmA10.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_ImmA10.ExtendedProperties.Add("ExtDescrizioneOrg", "Immobili A/10")
            Me.Columns.Add(Me.dcX813_A2021_ImmA10)
            Me.dcX813_A2021_ImmAb = New DataColumn("X813_A2021_ImmAb", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_ImmAb.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_ImmAb.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2021_ImmAb.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_ImmAb.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_ImmAb.ExtendedProperties.Add("ExtDescrizioneOrg", "Immobili abitativi")
            Me.Columns.Add(Me.dcX813_A2021_ImmAb)
            Me.dcX813_A2021_Altre = New DataColumn("X813_A2021_Altre", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_Altre.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_Altre.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2021_Altre.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_Altre.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_Altre.ExtendedProperties.Add("ExtDescrizioneOrg", "Altre immobilizzazioni")
            Me.Columns.Add(Me.dcX813_A2021_Altre)
            Me.dcX813_A2021_Comuni = New DataColumn("X813_A2021_Comuni", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_Comuni.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_Comuni.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2021_Comuni.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_Comuni.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_Comuni.ExtendedProperties.Add("ExtDescrizioneOrg", "Beni piccoli comuni")
            Me.Columns.Add(Me.dcX813_A2021_Comuni)
            ' The 2022 group repeats the 2021 layout column for column: days, then the six amount
            ' columns in the same order. Bridator descriptions are identical to the 2021 ones, so only
            ' the column name tells the years apart.
            Me.dcX813_A2022_GG = New DataColumn("X813_A2022_GG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_GG.MaxLength = 3
            Me.dcX813_A2022_GG.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_GG.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX813_A2022_GG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_GG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_GG.ExtendedProperties.Add("ExtDescrizioneOrg", "Giorni")
            Me.Columns.Add(Me.dcX813_A2022_GG)
            Me.dcX813_A2022_Beni = New DataColumn("X813_A2022_Beni", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_Beni.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_Beni.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2022_Beni.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_Beni.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_Beni.ExtendedProperties.Add("ExtDescrizioneOrg", "Titoli e crediti")
            Me.Columns.Add(Me.dcX813_A2022_Beni)
            Me.dcX813_A2022_Imm = New DataColumn("X813_A2022_Imm", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_Imm.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_Imm.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2022_Imm.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_Imm.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_Imm.ExtendedProperties.Add("ExtDescrizioneOrg", "Immobili ed altri beni")
            Me.Columns.Add(Me.dcX813_A2022_Imm)
            Me.dcX813_A2022_ImmA10 = New DataColumn("X813_A2022_ImmA10", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_ImmA10.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_ImmA10.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2022_ImmA10.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_ImmA10.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_ImmA10.ExtendedProperties.Add("ExtDescrizioneOrg", "Immobili A/10")
            Me.Columns.Add(Me.dcX813_A2022_ImmA10)
            Me.dcX813_A2022_ImmAb = New DataColumn("X813_A2022_ImmAb", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_ImmAb.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_ImmAb.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2022_ImmAb.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_ImmAb.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_ImmAb.ExtendedProperties.Add("ExtDescrizioneOrg", "Immobili abitativi")
            Me.Columns.Add(Me.dcX813_A2022_ImmAb)
            Me.dcX813_A2022_Altre = New DataColumn("X813_A2022_Altre", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_Altre.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_Altre.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2022_Altre.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_Altre.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_Altre.ExtendedProperties.Add("ExtDescrizioneOrg", "Altre immobilizzazioni")
            Me.Columns.Add(Me.dcX813_A2022_Altre)
            Me.dcX813_A2022_Comuni = New DataColumn("X813_A2022_Comuni", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_Comuni.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_Comuni.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2022_Comuni.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_Comuni.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_Comuni.ExtendedProperties.Add("ExtDescrizioneOrg", "Beni piccoli comuni")
            Me.Columns.Add(Me.dcX813_A2022_Comuni)
            ' Third and last yearly asset group, with the same seven columns in the same order as
            ' 2021 and 2022.
            Me.dcX813_A2023_GG = New DataColumn("X813_A2023_GG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_GG.MaxLength = 3
            Me.dcX813_A2023_GG.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_GG.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX813_A2023_GG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_GG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_GG.ExtendedProperties.Add("ExtDescrizioneOrg", "Giorni")
            Me.Columns.Add(Me.dcX813_A2023_GG)
            Me.dcX813_A2023_Beni = New DataColumn("X813_A2023_Beni", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_Beni.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_Beni.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2023_Beni.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_Beni.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_Beni.ExtendedProperties.Add("ExtDescrizioneOrg", "Titoli e crediti")
            Me.Columns.Add(Me.dcX813_A2023_Beni)
            Me.dcX813_A2023_Imm = New DataColumn("X813_A2023_Imm", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_Imm.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_Imm.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2023_Imm.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_Imm.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_Imm.ExtendedProperties.Add("ExtDescrizioneOrg", "Immobili ed altri beni")
            Me.Columns.Add(Me.dcX813_A2023_Imm)
            Me.dcX813_A2023_ImmA10 = New DataColumn("X813_A2023_ImmA10", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_ImmA10.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_ImmA10.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2023_ImmA10.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_ImmA10.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_ImmA10.ExtendedProperties.Add("ExtDescrizioneOrg", "Immobili A/10")
            Me.Columns.Add(Me.dcX813_A2023_ImmA10)
            Me.dcX813_A2023_ImmAb = New DataColumn("X813_A2023_ImmAb", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_ImmAb.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_ImmAb.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2023_ImmAb.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_ImmAb.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_ImmAb.ExtendedProperties.Add("ExtDescrizioneOrg", "Immobili abitativi")
            Me.Columns.Add(Me.dcX813_A2023_ImmAb)
            Me.dcX813_A2023_Altre = New DataColumn("X813_A2023_Altre", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_Altre.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_Altre.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2023_Altre.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_Altre.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_Altre.ExtendedProperties.Add("ExtDescrizioneOrg", "Altre immobilizzazioni")
            Me.Columns.Add(Me.dcX813_A2023_Altre)
            Me.dcX813_A2023_Comuni = New DataColumn("X813_A2023_Comuni", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_Comuni.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_Comuni.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2023_Comuni.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_Comuni.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_Comuni.ExtendedProperties.Add("ExtDescrizioneOrg", "Beni piccoli comuni")
            Me.Columns.Add(Me.dcX813_A2023_Comuni)
            ' The revenue columns for 2021, 2022 and 2023 are added after all three asset groups,
            ' not next to their own year. The ordinals therefore run: assets 2021, 2022, 2023,
            ' then revenues 2021, 2022, 2023. Inserting a new year's asset group shifts every
            ' revenue column and the two columns that follow them.
            Me.dcX813_A2021_Ricavi = New DataColumn("X813_A2021_Ricavi", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_Ricavi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_Ricavi.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2021_Ricavi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_Ricavi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_Ricavi.ExtendedProperties.Add("ExtDescrizioneOrg", "Ricavi")
            Me.Columns.Add(Me.dcX813_A2021_Ricavi)
            Me.dcX813_A2021_IncRim = New DataColumn("X813_A2021_IncRim", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_IncRim.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_IncRim.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2021_IncRim.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_IncRim.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_IncRim.ExtendedProperties.Add("ExtDescrizioneOrg", "Incremento rimanenze")
            Me.Columns.Add(Me.dcX813_A2021_IncRim)
            Me.dcX813_A2021_Prov = New DataColumn("X813_A2021_Prov", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2021_Prov.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2021_Prov.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2021_Prov.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2021_Prov.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2021_Prov.ExtendedProperties.Add("ExtDescrizioneOrg", "Proventi")
            Me.Columns.Add(Me.dcX813_A2021_Prov)
            Me.dcX813_A2022_Ricavi = New DataColumn("X813_A2022_Ricavi", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_Ricavi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_Ricavi.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2022_Ricavi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_Ricavi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_Ricavi.ExtendedProperties.Add("ExtDescrizioneOrg", "Ricavi")
            Me.Columns.Add(Me.dcX813_A2022_Ricavi)
            Me.dcX813_A2022_IncRim = New DataColumn("X813_A2022_IncRim", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_IncRim.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_IncRim.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2022_IncRim.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_IncRim.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_IncRim.ExtendedProperties.Add("ExtDescrizioneOrg", "Incremento rimanenze")
            Me.Columns.Add(Me.dcX813_A2022_IncRim)
            Me.dcX813_A2022_Prov = New DataColumn("X813_A2022_Prov", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2022_Prov.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2022_Prov.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2022_Prov.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2022_Prov.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2022_Prov.ExtendedProperties.Add("ExtDescrizioneOrg", "Proventi")
            Me.Columns.Add(Me.dcX813_A2022_Prov)
            Me.dcX813_A2023_Ricavi = New DataColumn("X813_A2023_Ricavi", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_Ricavi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_Ricavi.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2023_Ricavi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_Ricavi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_Ricavi.ExtendedProperties.Add("ExtDescrizioneOrg", "Ricavi")
            Me.Columns.Add(Me.dcX813_A2023_Ricavi)
            Me.dcX813_A2023_IncRim = New DataColumn("X813_A2023_IncRim", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_IncRim.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_IncRim.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2023_IncRim.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_IncRim.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_IncRim.ExtendedProperties.Add("ExtDescrizioneOrg", "Incremento rimanenze")
            Me.Columns.Add(Me.dcX813_A2023_IncRim)
            Me.dcX813_A2023_Prov = New DataColumn("X813_A2023_Prov", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_A2023_Prov.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_A2023_Prov.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_A2023_Prov.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_A2023_Prov.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_A2023_Prov.ExtendedProperties.Add("ExtDescrizioneOrg", "Proventi")
            Me.Columns.Add(Me.dcX813_A2023_Prov)
            ' S19_Man and UtiliCorr come after all the yearly columns and are the last two
            ' ordinals in the table.
            Me.dcX813_S19_Man = New DataColumn("X813_S19_Man", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_S19_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_S19_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_S19_Man.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_S19_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_S19_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RS19 Redditi esclusi ed altre agev.")
            Me.Columns.Add(Me.dcX813_S19_Man)
            Me.dcX813_UtiliCorr = New DataColumn("X813_UtiliCorr", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX813_UtiliCorr.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX813_UtiliCorr.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX813_UtiliCorr.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX813_UtiliCorr.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX813_UtiliCorr.ExtendedProperties.Add("ExtDescrizioneOrg", "Utili accantonati a riserva es. corr.")
            Me.Columns.Add(Me.dcX813_UtiliCorr)
        End Sub

#End Region

    End Class

End Class
