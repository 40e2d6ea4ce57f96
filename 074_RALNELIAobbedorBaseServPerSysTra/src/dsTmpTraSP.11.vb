Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X804REDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds every column of the table in one pass, and it must run only once per table
        ''' instance. A second call would create new DataColumn objects with the same names, and
        ''' Columns.Add throws DuplicateNameException on the first repeated name. Column ordinals
        ''' follow the order of the Columns.Add calls below, not the column names. Moving, inserting
        ''' or removing any block shifts the ordinal of every later column and breaks any reader
        ''' that goes by index.
        ''' </summary>
        Private Sub InitClass()
            ' Every column is created with a Nothing expression, so none is computed and every
            ' value has to be set by the code that fills the row. MappingType.Element makes
            ' WriteXml emit each column as a child element of bridator row.
            Me.dcX804_DB7502024TCO = New DataColumn("X804_DB7502024TCO", GetType(String), Nothing, System.Data.MappingType.Element)

            ' This first column is the only one with 0 for both ExtTipoCampoOrg and
            ' ExtLenCampoOrg. No MaxLength is set, so it stays at the default of -1 and the String
            ' value has no length limit.
            Me.dcX804_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            Me.dcX804_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            ' ExtLenDec is 2 on every column in this method, including strings, dates and
            ' booleans. It therefore cannot tell a decimal field from any other; only the
            ' DataColumn type separates them. The table also never rounds stored Decimal values to
            ' two places: 10.005 stays 10.005 unless the code that writes it rounds it first.
            Me.dcX804_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            ' ExtDescrizioneOrg is a label and is not unique: "FILLER", "Ragguaglio" and the
            ' per-year percentage texts each repeat. It cannot serve as a key for finding a
            ' column; use the column name.
            Me.dcX804_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "QUADRO RE (Contabilita')")

            Me.Columns.Add(dcX804_DB7502024TCO)

            ' FLAG is the only column whose ExtTipoCampoOrg is 1. Bridator MaxLength of 1 means the
            ' value is a single character or DBNull.
            Me.dcX804_FLAG = New DataColumn("X804_FLAG", GetType(String), Nothing, System.Data.MappingType.Element)

            ' On String columns ADO.NET enforces MaxLength: assigning a longer value throws
            ' ArgumentException instead of truncating it. Every MaxLength in this method equals
            ' that column's ExtLenCampoOrg. A change to one should be made to the other so the two
            ' stay equal.
            Me.dcX804_FLAG.MaxLength = 1

            Me.dcX804_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            Me.dcX804_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")

            Me.Columns.Add(dcX804_FLAG)

            ' Chiave, CodFis, SubIns, IniPer, FinPer, Simulazione and TipoDich are labelled as key
            ' fields in their descriptions. This method sets no PrimaryKey and no unique
            ' constraint, so the table accepts two rows with the same values in all of these
            ' columns.
            Me.dcX804_Chiave = New DataColumn("X804_Chiave", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Chiave.MaxLength = 2

            Me.dcX804_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX804_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")

            Me.Columns.Add(dcX804_Chiave)

            ' MaxLength 11: a value of 11 characters fits, and a 12-character one throws on
            ' assignment.
            Me.dcX804_CodFis = New DataColumn("X804_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_CodFis.MaxLength = 11

            Me.dcX804_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX804_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")

            Me.Columns.Add(dcX804_CodFis)

            Me.dcX804_SubIns = New DataColumn("X804_SubIns", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_SubIns.MaxLength = 1

            Me.dcX804_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")

            Me.Columns.Add(dcX804_SubIns)

            ' Stored as Date even though ExtLenCampoOrg gives 8. The 8 is not applied to the
            ' column, because a Date has no length and MaxLength does not act on it.
            Me.dcX804_IniPer = New DataColumn("X804_IniPer", GetType(Date), Nothing, System.Data.MappingType.Element)

            Me.dcX804_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX804_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")

            Me.Columns.Add(dcX804_IniPer)

            ' Nothing here checks that FinPer is on or after IniPer. The table accepts any pair of
            ' dates, and either one may be DBNull.
            Me.dcX804_FinPer = New DataColumn("X804_FinPer", GetType(Date), Nothing, System.Data.MappingType.Element)

            Me.dcX804_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX804_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")

            Me.Columns.Add(dcX804_FinPer)

            ' The description asks for an X mark, but the column is Boolean. The table holds True
            ' or False, never the character itself, and starts as False.
            Me.dcX804_Simulazione = New DataColumn("X804_Simulazione", GetType(Boolean), Nothing, System.Data.MappingType.Element)

            ' Boolean columns default to False, so a row made by NewRow reads False here. Columns
            ' without a DefaultValue start as DBNull, and that includes every Decimal, Date and
            ' String column in this table. Those need an IsNull check before a direct cast.
            Me.dcX804_Simulazione.DefaultValue = CType(False, Boolean)

            Me.dcX804_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")

            Me.Columns.Add(dcX804_Simulazione)

            Me.dcX804_TipoDich = New DataColumn("X804_TipoDich", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_TipoDich.MaxLength = 1

            ' ExtTipoCampoOrg does not follow the .NET type one to one. This String column carries
            ' 2, the same code as the Decimal amount columns, while the Boolean flags carry 4 like
            ' the text columns. Code that groups columns by this property and code that groups
            ' them by DataType will get different sets.
            Me.dcX804_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")

            Me.Columns.Add(dcX804_TipoDich)

            ' VarConOrd, ConOrd, RipCodif, TraStudi, VarAttE and EsenteIva follow the same pattern
            ' as Simulazione. Each is Boolean with default False, ExtTipoCampoOrg 4 and length 1,
            ' so an unset flag cannot be told apart from one set to False.
            Me.dcX804_VarConOrd = New DataColumn("X804_VarConOrd", GetType(Boolean), Nothing, System.Data.MappingType.Element)

            Me.dcX804_VarConOrd.DefaultValue = CType(False, Boolean)

            Me.dcX804_VarConOrd.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_VarConOrd.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_VarConOrd.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_VarConOrd.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_VarConOrd.ExtendedProperties.Add("ExtDescrizioneOrg", "Barr. con X per aggiornare progr. 35")

            Me.Columns.Add(dcX804_VarConOrd)

            Me.dcX804_ConOrd = New DataColumn("X804_ConOrd", GetType(Boolean), Nothing, System.Data.MappingType.Element)

            Me.dcX804_ConOrd.DefaultValue = CType(False, Boolean)

            Me.dcX804_ConOrd.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_ConOrd.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_ConOrd.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_ConOrd.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_ConOrd.ExtendedProperties.Add("ExtDescrizioneOrg", "Barratura contabilita' ordinaria")

            Me.Columns.Add(dcX804_ConOrd)

            Me.dcX804_RipCodif = New DataColumn("X804_RipCodif", GetType(Boolean), Nothing, System.Data.MappingType.Element)

            Me.dcX804_RipCodif.DefaultValue = CType(False, Boolean)

            Me.dcX804_RipCodif.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_RipCodif.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_RipCodif.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_RipCodif.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_RipCodif.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per rip. Descrizione")

            Me.Columns.Add(dcX804_RipCodif)

            ' Text longer than 46 characters throws on assignment. Free text copied in from
            ' elsewhere has to be cut to length before it is set.
            Me.dcX804_E1DesAt = New DataColumn("X804_E1DesAt", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E1DesAt.MaxLength = 46

            Me.dcX804_E1DesAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_E1DesAt.ExtendedProperties.Add("ExtLenCampoOrg", 46)
            Me.dcX804_E1DesAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E1DesAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E1DesAt.ExtendedProperties.Add("ExtDescrizioneOrg", "RE1  Descrizione attivita'")

            Me.Columns.Add(dcX804_E1DesAt)

            Me.dcX804_E1Codif = New DataColumn("X804_E1Codif", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E1Codif.MaxLength = 6

            Me.dcX804_E1Codif.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_E1Codif.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX804_E1Codif.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E1Codif.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E1Codif.ExtendedProperties.Add("ExtDescrizioneOrg", "RE1  Codice attivita'")

            Me.Columns.Add(dcX804_E1Codif)

            Me.dcX804_TraStudi = New DataColumn("X804_TraStudi", GetType(Boolean), Nothing, System.Data.MappingType.Element)

            Me.dcX804_TraStudi.DefaultValue = CType(False, Boolean)

            Me.dcX804_TraStudi.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_TraStudi.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_TraStudi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_TraStudi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_TraStudi.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per trasf. progr. 90")

            Me.Columns.Add(dcX804_TraStudi)

            ' Decimal, although ExtLenCampoOrg is 2. Nothing limits the value to two digits, so
            ' 123 or 1.5 is accepted as stored.
            Me.dcX804_E1CauseStu = New DataColumn("X804_E1CauseStu", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E1CauseStu.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E1CauseStu.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX804_E1CauseStu.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E1CauseStu.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E1CauseStu.ExtendedProperties.Add("ExtDescrizioneOrg", "Cause di esclusione ISA")

            Me.Columns.Add(dcX804_E1CauseStu)

            Me.dcX804_VarAttE = New DataColumn("X804_VarAttE", GetType(Boolean), Nothing, System.Data.MappingType.Element)

            Me.dcX804_VarAttE.DefaultValue = CType(False, Boolean)

            Me.dcX804_VarAttE.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_VarAttE.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_VarAttE.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_VarAttE.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_VarAttE.ExtendedProperties.Add("ExtDescrizioneOrg", "Barr. con X se var. risp. SP 2023")

            Me.Columns.Add(dcX804_VarAttE)

            Me.dcX804_CodComAt = New DataColumn("X804_CodComAt", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_CodComAt.MaxLength = 4

            Me.dcX804_CodComAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_CodComAt.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX804_CodComAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_CodComAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_CodComAt.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice comune (FACOLTATIVO)")

            Me.Columns.Add(dcX804_CodComAt)

            Me.dcX804_ComAt = New DataColumn("X804_ComAt", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_ComAt.MaxLength = 28

            Me.dcX804_ComAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_ComAt.ExtendedProperties.Add("ExtLenCampoOrg", 28)
            Me.dcX804_ComAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_ComAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_ComAt.ExtendedProperties.Add("ExtDescrizioneOrg", "Comune esercizio attivita'")

            Me.Columns.Add(dcX804_ComAt)

            Me.dcX804_ProAt = New DataColumn("X804_ProAt", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_ProAt.MaxLength = 2

            Me.dcX804_ProAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_ProAt.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX804_ProAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_ProAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_ProAt.ExtendedProperties.Add("ExtDescrizioneOrg", "Provincia attivita'")

            Me.Columns.Add(dcX804_ProAt)

            ' The address is limited to 30 characters, the town name to 28, the town code to 4 and
            ' the province to 2. A value one character too long throws on assignment and is never
            ' truncated.
            Me.dcX804_IndAt = New DataColumn("X804_IndAt", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_IndAt.MaxLength = 30

            Me.dcX804_IndAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_IndAt.ExtendedProperties.Add("ExtLenCampoOrg", 30)
            Me.dcX804_IndAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_IndAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_IndAt.ExtendedProperties.Add("ExtDescrizioneOrg", "Indirizzo attivita'")

            Me.Columns.Add(dcX804_IndAt)

            ' Kept as String with MaxLength 5, so a value such as "00100" keeps bridator leading zeros;
            ' a numeric column would store it as 100. ExtTipoCampoOrg is 2 here, the same as the
            ' numeric columns, even though the value is text.
            Me.dcX804_CapAt = New DataColumn("X804_CapAt", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_CapAt.MaxLength = 5

            Me.dcX804_CapAt.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_CapAt.ExtendedProperties.Add("ExtLenCampoOrg", 5)
            Me.dcX804_CapAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_CapAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_CapAt.ExtendedProperties.Add("ExtDescrizioneOrg", "C.A.P. attivita'")

            Me.Columns.Add(dcX804_CapAt)

            ' MaxLength does not apply to Decimal columns, so ExtLenCampoOrg (10 here) is metadata
            ' only. The table accepts a value of any magnitude and any scale. Any width check has
            ' to happen where the record is read or written.
            Me.dcX804_AmmRit = New DataColumn("X804_AmmRit", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_AmmRit.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_AmmRit.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_AmmRit.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_AmmRit.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_AmmRit.ExtendedProperties.Add("ExtDescrizioneOrg", "Ritenute d'acconto subite")

            Me.Columns.Add(dcX804_AmmRit)

            Me.dcX804_E2 = New DataColumn("X804_E2", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E2.ExtendedProperties.Add("ExtDescrizioneOrg", "RE2  Comp. derivanti da att. profess.")

            Me.Columns.Add(dcX804_E2)

            Me.dcX804_E3 = New DataColumn("X804_E3", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E3.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E3.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E3.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E3.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E3.ExtendedProperties.Add("ExtDescrizioneOrg", "RE3  Altri proventi lordi")

            Me.Columns.Add(dcX804_E3)

            Me.dcX804_E4 = New DataColumn("X804_E4", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E4.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E4.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E4.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E4.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E4.ExtendedProperties.Add("ExtDescrizioneOrg", "RE4  Plusvalenze patrimoniali")

            Me.Columns.Add(dcX804_E4)

            Me.dcX804_E5Altro = New DataColumn("X804_E5Altro", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E5Altro.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E5Altro.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E5Altro.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E5Altro.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E5Altro.ExtendedProperties.Add("ExtDescrizioneOrg", "RE5  Compensi non annotati no ISA")

            Me.Columns.Add(dcX804_E5Altro)

            Me.dcX804_E7QuoteAmm = New DataColumn("X804_E7QuoteAmm", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E7QuoteAmm.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E7QuoteAmm.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E7QuoteAmm.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E7QuoteAmm.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E7QuoteAmm.ExtendedProperties.Add("ExtDescrizioneOrg", "RE7  Quote di ammortamento <> col. 1")

            Me.Columns.Add(dcX804_E7QuoteAmm)

            ' Filler columns hold no named data, but each one keeps bridator place in the column order;
            ' dropping one shifts every later ordinal. Filler01 to Filler06 and Filler09 carry
            ' ExtLenCampoOrg 10, while Filler07 and Filler08 carry 12.
            Me.dcX804_Filler01 = New DataColumn("X804_Filler01", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Filler01.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Filler01.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_Filler01.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Filler01.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Filler01.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")

            Me.Columns.Add(dcX804_Filler01)

            Me.dcX804_Filler02 = New DataColumn("X804_Filler02", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Filler02.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Filler02.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_Filler02.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Filler02.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Filler02.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")

            Me.Columns.Add(dcX804_Filler02)

            ' E7Magg sits after Filler01 and Filler02, not next to E7QuoteAmm. The two fillers
            ' have to stay between them for E7Magg and everything after it to keep their ordinals.
            Me.dcX804_E7Magg = New DataColumn("X804_E7Magg", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E7Magg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E7Magg.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E7Magg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E7Magg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E7Magg.ExtendedProperties.Add("ExtDescrizioneOrg", "RE7  Magg. di cui art. 1 c.91/92")

            Me.Columns.Add(dcX804_E7Magg)

            Me.dcX804_E7Magg_29 = New DataColumn("X804_E7Magg_29", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E7Magg_29.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E7Magg_29.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E7Magg_29.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E7Magg_29.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E7Magg_29.ExtendedProperties.Add("ExtDescrizioneOrg", "RE7  Magg. di cui art. 1 c.29")

            Me.Columns.Add(dcX804_E7Magg_29)

            Me.dcX804_E8Canoni = New DataColumn("X804_E8Canoni", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E8Canoni.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E8Canoni.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E8Canoni.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E8Canoni.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E8Canoni.ExtendedProperties.Add("ExtDescrizioneOrg", "RE8  Canoni di locazione <> col. 1")

            Me.Columns.Add(dcX804_E8Canoni)

            Me.dcX804_E8Magg = New DataColumn("X804_E8Magg", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E8Magg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E8Magg.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E8Magg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E8Magg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E8Magg.ExtendedProperties.Add("ExtDescrizioneOrg", "RE8  Magg. di cui art. 1 c.91/92")

            Me.Columns.Add(dcX804_E8Magg)

            Me.dcX804_E8Magg_29 = New DataColumn("X804_E8Magg_29", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E8Magg_29.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E8Magg_29.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E8Magg_29.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E8Magg_29.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E8Magg_29.ExtendedProperties.Add("ExtDescrizioneOrg", "RE8  Magg. di cui art. 1 c.29")

            Me.Columns.Add(dcX804_E8Magg_29)

            Me.dcX804_E9 = New DataColumn("X804_E9", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E9.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E9.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E9.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E9.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E9.ExtendedProperties.Add("ExtDescrizioneOrg", "RE9  Canoni di loc. diversi da RE8")

            Me.Columns.Add(dcX804_E9)

            Me.dcX804_E10Altre = New DataColumn("X804_E10Altre", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E10Altre.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E10Altre.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E10Altre.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E10Altre.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E10Altre.ExtendedProperties.Add("ExtDescrizioneOrg", "RE10 Altre spese diverse da succ.")

            Me.Columns.Add(dcX804_E10Altre)

            Me.dcX804_E10Amm = New DataColumn("X804_E10Amm", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E10Amm.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E10Amm.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E10Amm.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E10Amm.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E10Amm.ExtendedProperties.Add("ExtDescrizioneOrg", "RE10 di cui quote amm. beni immobili")

            Me.Columns.Add(dcX804_E10Amm)

            Me.dcX804_E11 = New DataColumn("X804_E11", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E11.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E11.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E11.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E11.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E11.ExtendedProperties.Add("ExtDescrizioneOrg", "RE11 Spese per prestazioni lav. dip.")

            Me.Columns.Add(dcX804_E11)

            Me.dcX804_E11CoCoCo = New DataColumn("X804_E11CoCoCo", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E11CoCoCo.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E11CoCoCo.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E11CoCoCo.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E11CoCoCo.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E11CoCoCo.ExtendedProperties.Add("ExtDescrizioneOrg", "RE11 Di cui per Co.co.co.")

            Me.Columns.Add(dcX804_E11CoCoCo)

            Me.dcX804_Filler03 = New DataColumn("X804_Filler03", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Filler03.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Filler03.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_Filler03.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Filler03.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Filler03.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")

            Me.Columns.Add(dcX804_Filler03)

            Me.dcX804_E12 = New DataColumn("X804_E12", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E12.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E12.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E12.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E12.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E12.ExtendedProperties.Add("ExtDescrizioneOrg", "RE12 Compensi corrisposti a terzi")

            Me.Columns.Add(dcX804_E12)

            Me.dcX804_E12DiCui = New DataColumn("X804_E12DiCui", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E12DiCui.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E12DiCui.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E12DiCui.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E12DiCui.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E12DiCui.ExtendedProperties.Add("ExtDescrizioneOrg", "RE12 Di cui occasionali(rip. in Irap)")

            Me.Columns.Add(dcX804_E12DiCui)

            Me.dcX804_E13 = New DataColumn("X804_E13", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E13.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E13.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E13.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E13.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E13.ExtendedProperties.Add("ExtDescrizioneOrg", "RE13 Interessi passivi")

            Me.Columns.Add(dcX804_E13)

            Me.dcX804_E14 = New DataColumn("X804_E14", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E14.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E14.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E14.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E14.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E14.ExtendedProperties.Add("ExtDescrizioneOrg", "RE14 Consumi")

            Me.Columns.Add(dcX804_E14)

            Me.dcX804_E15Altre = New DataColumn("X804_E15Altre", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E15Altre.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E15Altre.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E15Altre.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E15Altre.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E15Altre.ExtendedProperties.Add("ExtDescrizioneOrg", "RE15 Spese alberghiere - Altre Spese")

            Me.Columns.Add(dcX804_E15Altre)

            Me.dcX804_E15c2 = New DataColumn("X804_E15c2", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E15c2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E15c2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E15c2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E15c2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E15c2.ExtendedProperties.Add("ExtDescrizioneOrg", "RE15 Spese addebitate al committente")

            Me.Columns.Add(dcX804_E15c2)

            Me.dcX804_E16Alb = New DataColumn("X804_E16Alb", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E16Alb.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E16Alb.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E16Alb.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E16Alb.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E16Alb.ExtendedProperties.Add("ExtDescrizioneOrg", "RE16 Spese alberghiere")

            Me.Columns.Add(dcX804_E16Alb)

            Me.dcX804_E16Altre = New DataColumn("X804_E16Altre", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E16Altre.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E16Altre.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E16Altre.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E16Altre.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E16Altre.ExtendedProperties.Add("ExtDescrizioneOrg", "RE16 Altre spese")

            Me.Columns.Add(dcX804_E16Altre)

            Me.dcX804_E17 = New DataColumn("X804_E17", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E17.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E17.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E17.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E17.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E17.ExtendedProperties.Add("ExtDescrizioneOrg", "RE17 Spese alberghiere")

            Me.Columns.Add(dcX804_E17)

            Me.dcX804_E17AlbMan = New DataColumn("X804_E17AlbMan", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E17AlbMan.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E17AlbMan.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E17AlbMan.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E17AlbMan.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E17AlbMan.ExtendedProperties.Add("ExtDescrizioneOrg", "RE17 Altre spese di formazione")

            Me.Columns.Add(dcX804_E17AlbMan)

            Me.dcX804_E17ServMan = New DataColumn("X804_E17ServMan", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E17ServMan.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E17ServMan.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E17ServMan.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E17ServMan.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E17ServMan.ExtendedProperties.Add("ExtDescrizioneOrg", "RE17 Spese servizi cert. competenze")

            Me.Columns.Add(dcX804_E17ServMan)

            Me.dcX804_E18 = New DataColumn("X804_E18", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E18.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E18.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E18.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E18.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E18.ExtendedProperties.Add("ExtDescrizioneOrg", "RE18 Minusvalenze patrimoniali")

            Me.Columns.Add(dcX804_E18)

            Me.dcX804_E19CostiCarb = New DataColumn("X804_E19CostiCarb", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E19CostiCarb.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E19CostiCarb.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E19CostiCarb.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E19CostiCarb.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E19CostiCarb.ExtendedProperties.Add("ExtDescrizioneOrg", "RE19 Costi carburante")

            Me.Columns.Add(dcX804_E19CostiCarb)

            Me.dcX804_E19Altre = New DataColumn("X804_E19Altre", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E19Altre.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E19Altre.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E19Altre.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E19Altre.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E19Altre.ExtendedProperties.Add("ExtDescrizioneOrg", "RE19 Altre sp. documentate  Div.Succ.")

            Me.Columns.Add(dcX804_E19Altre)

            Me.dcX804_Filler04 = New DataColumn("X804_Filler04", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Filler04.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Filler04.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_Filler04.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Filler04.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Filler04.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")

            Me.Columns.Add(dcX804_Filler04)

            Me.dcX804_Filler05 = New DataColumn("X804_Filler05", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Filler05.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Filler05.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_Filler05.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Filler05.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Filler05.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")

            Me.Columns.Add(dcX804_Filler05)

            Me.dcX804_E19c3 = New DataColumn("X804_E19c3", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E19c3.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E19c3.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E19c3.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E19c3.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E19c3.ExtendedProperties.Add("ExtDescrizioneOrg", "RE19 Imu fabbricati (col. 3)")

            Me.Columns.Add(dcX804_E19c3)

            Me.dcX804_C_TipoTras = New DataColumn("X804_C_TipoTras", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_TipoTras.MaxLength = 1

            Me.dcX804_C_TipoTras.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_TipoTras.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_C_TipoTras.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_TipoTras.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_TipoTras.ExtendedProperties.Add("ExtDescrizioneOrg", "Tipo trasferimento")

            Me.Columns.Add(dcX804_C_TipoTras)

            ' Each GGCalc column is Decimal with ExtLenCampoOrg 1, while bridator GGPeriodo partner is
            ' text of up to 3 characters. The two alternate year by year, from 18 through 22. All
            ' five GGCalc columns share the description "Ragguaglio", so only the year suffix in
            ' the name tells them apart.
            Me.dcX804_C_GGCalc_18 = New DataColumn("X804_C_GGCalc_18", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_GGCalc_18.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGCalc_18.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_C_GGCalc_18.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGCalc_18.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGCalc_18.ExtendedProperties.Add("ExtDescrizioneOrg", "Ragguaglio")

            Me.Columns.Add(dcX804_C_GGCalc_18)

            Me.dcX804_C_GGPeriodo_18 = New DataColumn("X804_C_GGPeriodo_18", GetType(String), Nothing, System.Data.MappingType.Element)

            ' Three characters at most: "365" fits, and a four-character string throws on
            ' assignment. Because the value is text, it is not range-checked as a number, so "abc"
            ' is accepted just the same. It must be converted before any arithmetic with the
            ' Decimal GGCalc column next to it.
            Me.dcX804_C_GGPeriodo_18.MaxLength = 3

            Me.dcX804_C_GGPeriodo_18.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGPeriodo_18.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX804_C_GGPeriodo_18.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGPeriodo_18.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGPeriodo_18.ExtendedProperties.Add("ExtDescrizioneOrg", "GG periodo imposta     2018")

            Me.Columns.Add(dcX804_C_GGPeriodo_18)

            Me.dcX804_C_GGCalc_19 = New DataColumn("X804_C_GGCalc_19", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_GGCalc_19.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGCalc_19.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_C_GGCalc_19.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGCalc_19.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGCalc_19.ExtendedProperties.Add("ExtDescrizioneOrg", "Ragguaglio")

            Me.Columns.Add(dcX804_C_GGCalc_19)

            Me.dcX804_C_GGPeriodo_19 = New DataColumn("X804_C_GGPeriodo_19", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_GGPeriodo_19.MaxLength = 3

            Me.dcX804_C_GGPeriodo_19.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGPeriodo_19.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX804_C_GGPeriodo_19.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGPeriodo_19.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGPeriodo_19.ExtendedProperties.Add("ExtDescrizioneOrg", "GG periodo imposta     2019")

            Me.Columns.Add(dcX804_C_GGPeriodo_19)

            Me.dcX804_C_GGCalc_20 = New DataColumn("X804_C_GGCalc_20", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_GGCalc_20.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGCalc_20.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_C_GGCalc_20.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGCalc_20.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGCalc_20.ExtendedProperties.Add("ExtDescrizioneOrg", "Ragguaglio")

            Me.Columns.Add(dcX804_C_GGCalc_20)

            Me.dcX804_C_GGPeriodo_20 = New DataColumn("X804_C_GGPeriodo_20", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_GGPeriodo_20.MaxLength = 3

            Me.dcX804_C_GGPeriodo_20.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGPeriodo_20.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX804_C_GGPeriodo_20.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGPeriodo_20.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGPeriodo_20.ExtendedProperties.Add("ExtDescrizioneOrg", "GG periodo imposta     2020")

            Me.Columns.Add(dcX804_C_GGPeriodo_20)

            Me.dcX804_C_GGCalc_21 = New DataColumn("X804_C_GGCalc_21", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_GGCalc_21.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGCalc_21.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_C_GGCalc_21.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGCalc_21.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGCalc_21.ExtendedProperties.Add("ExtDescrizioneOrg", "Ragguaglio")

            Me.Columns.Add(dcX804_C_GGCalc_21)

            Me.dcX804_C_GGPeriodo_21 = New DataColumn("X804_C_GGPeriodo_21", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_GGPeriodo_21.MaxLength = 3

            Me.dcX804_C_GGPeriodo_21.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGPeriodo_21.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX804_C_GGPeriodo_21.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGPeriodo_21.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGPeriodo_21.ExtendedProperties.Add("ExtDescrizioneOrg", "GG periodo imposta     2021")

            Me.Columns.Add(dcX804_C_GGPeriodo_21)

            Me.dcX804_C_GGCalc_22 = New DataColumn("X804_C_GGCalc_22", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_GGCalc_22.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGCalc_22.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_C_GGCalc_22.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGCalc_22.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGCalc_22.ExtendedProperties.Add("ExtDescrizioneOrg", "Ragguaglio")

            Me.Columns.Add(dcX804_C_GGCalc_22)

            Me.dcX804_C_GGPeriodo_22 = New DataColumn("X804_C_GGPeriodo_22", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_GGPeriodo_22.MaxLength = 3

            Me.dcX804_C_GGPeriodo_22.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_GGPeriodo_22.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX804_C_GGPeriodo_22.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_GGPeriodo_22.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_GGPeriodo_22.ExtendedProperties.Add("ExtDescrizioneOrg", "GG periodo imposta     2022")

            Me.Columns.Add(dcX804_C_GGPeriodo_22)

            ' Cos5 and Spe5 each hold one column per year from 18 to 23, six columns per series.
            ' That is one year more than the GGCalc and GGPeriodo pairs above, which stop at 22.
            ' For the same year, a Cos5 column and a Spe5 column have identical ExtDescrizioneOrg
            ' text, so only the column name tells the two series apart.
            Me.dcX804_C_Cos5_18 = New DataColumn("X804_C_Cos5_18", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Cos5_18.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Cos5_18.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Cos5_18.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Cos5_18.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Cos5_18.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2018  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Cos5_18)

            Me.dcX804_C_Cos5_19 = New DataColumn("X804_C_Cos5_19", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Cos5_19.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Cos5_19.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Cos5_19.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Cos5_19.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Cos5_19.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2019  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Cos5_19)

            Me.dcX804_C_Cos5_20 = New DataColumn("X804_C_Cos5_20", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Cos5_20.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Cos5_20.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Cos5_20.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Cos5_20.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Cos5_20.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2020  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Cos5_20)

            Me.dcX804_C_Cos5_21 = New DataColumn("X804_C_Cos5_21", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Cos5_21.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Cos5_21.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Cos5_21.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Cos5_21.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Cos5_21.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2021  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Cos5_21)

            Me.dcX804_C_Cos5_22 = New DataColumn("X804_C_Cos5_22", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Cos5_22.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Cos5_22.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Cos5_22.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Cos5_22.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Cos5_22.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2022  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Cos5_22)

            Me.dcX804_C_Cos5_23 = New DataColumn("X804_C_Cos5_23", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Cos5_23.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Cos5_23.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Cos5_23.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Cos5_23.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Cos5_23.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2023  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Cos5_23)

            ' Spe5 repeats the Cos5 descriptions year for year. A search over Columns by
            ' ExtDescrizioneOrg would reach the Cos5 column first, because it has the lower
            ' ordinal.
            Me.dcX804_C_Spe5_18 = New DataColumn("X804_C_Spe5_18", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Spe5_18.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Spe5_18.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Spe5_18.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Spe5_18.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Spe5_18.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2018  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Spe5_18)

            Me.dcX804_C_Spe5_19 = New DataColumn("X804_C_Spe5_19", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Spe5_19.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Spe5_19.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Spe5_19.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Spe5_19.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Spe5_19.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2019  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Spe5_19)

            Me.dcX804_C_Spe5_20 = New DataColumn("X804_C_Spe5_20", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Spe5_20.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Spe5_20.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Spe5_20.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Spe5_20.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Spe5_20.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2020  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Spe5_20)

            Me.dcX804_C_Spe5_21 = New DataColumn("X804_C_Spe5_21", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Spe5_21.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Spe5_21.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Spe5_21.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Spe5_21.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Spe5_21.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2021  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Spe5_21)

            Me.dcX804_C_Spe5_22 = New DataColumn("X804_C_Spe5_22", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Spe5_22.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Spe5_22.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Spe5_22.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Spe5_22.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Spe5_22.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2022  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Spe5_22)

            Me.dcX804_C_Spe5_23 = New DataColumn("X804_C_Spe5_23", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_C_Spe5_23.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_C_Spe5_23.ExtendedProperties.Add("ExtLenCampoOrg", 13)
            Me.dcX804_C_Spe5_23.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_C_Spe5_23.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_C_Spe5_23.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno 2023  Percentuale  5%")

            Me.Columns.Add(dcX804_C_Spe5_23)

            ' Counts in the Num columns are String with MaxLength 3, so "999" fits and "1000"
            ' throws. The paired Imp columns are Decimal with no enforced width. Summing the
            ' counts needs a conversion from text first.
            Me.dcX804_S24_c1Num = New DataColumn("X804_S24_c1Num", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_S24_c1Num.MaxLength = 3

            Me.dcX804_S24_c1Num.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_S24_c1Num.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX804_S24_c1Num.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_S24_c1Num.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_S24_c1Num.ExtendedProperties.Add("ExtDescrizioneOrg", "RS24 Fabbr. strum. ind. -Numero(c.1)")

            Me.Columns.Add(dcX804_S24_c1Num)

            ' The Imp amounts of RS24 and RS25 alternate with their Num counts in column order
            ' c.1, c.2, c.3, c.4. Only the Imp columns are Decimal.
            Me.dcX804_S24_c2Imp = New DataColumn("X804_S24_c2Imp", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_S24_c2Imp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_S24_c2Imp.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_S24_c2Imp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_S24_c2Imp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_S24_c2Imp.ExtendedProperties.Add("ExtDescrizioneOrg", "RS24 Fabbr. strum. ind. -Imp.  (c.2)")

            Me.Columns.Add(dcX804_S24_c2Imp)

            Me.dcX804_S24_c3Num = New DataColumn("X804_S24_c3Num", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_S24_c3Num.MaxLength = 3

            Me.dcX804_S24_c3Num.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_S24_c3Num.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX804_S24_c3Num.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_S24_c3Num.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_S24_c3Num.ExtendedProperties.Add("ExtDescrizioneOrg", "RS24 Fabbr. strum. ind. -Numero(c.3)")

            Me.Columns.Add(dcX804_S24_c3Num)

            Me.dcX804_S24_c4Imp = New DataColumn("X804_S24_c4Imp", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_S24_c4Imp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_S24_c4Imp.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_S24_c4Imp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_S24_c4Imp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_S24_c4Imp.ExtendedProperties.Add("ExtDescrizioneOrg", "RS24 Fabbr. strum. ind. -Imp.  (c.4)")

            Me.Columns.Add(dcX804_S24_c4Imp)

            Me.dcX804_S25_c1Num = New DataColumn("X804_S25_c1Num", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_S25_c1Num.MaxLength = 3

            Me.dcX804_S25_c1Num.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_S25_c1Num.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX804_S25_c1Num.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_S25_c1Num.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_S25_c1Num.ExtendedProperties.Add("ExtDescrizioneOrg", "RS25 Altri fabb. strum. -Numero(c.1)")

            Me.Columns.Add(dcX804_S25_c1Num)

            Me.dcX804_S25_c2Imp = New DataColumn("X804_S25_c2Imp", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_S25_c2Imp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_S25_c2Imp.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_S25_c2Imp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_S25_c2Imp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_S25_c2Imp.ExtendedProperties.Add("ExtDescrizioneOrg", "RS25 Altri fabb. strum. -Imp.  (c.2)")

            Me.Columns.Add(dcX804_S25_c2Imp)

            Me.dcX804_S25_c3Num = New DataColumn("X804_S25_c3Num", GetType(String), Nothing, System.Data.MappingType.Element)

            Me.dcX804_S25_c3Num.MaxLength = 3

            Me.dcX804_S25_c3Num.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_S25_c3Num.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX804_S25_c3Num.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_S25_c3Num.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_S25_c3Num.ExtendedProperties.Add("ExtDescrizioneOrg", "RS25 Altri fabb. strum. -Numero(c.3)")

            Me.Columns.Add(dcX804_S25_c3Num)

            Me.dcX804_S25_c4Imp = New DataColumn("X804_S25_c4Imp", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_S25_c4Imp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_S25_c4Imp.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_S25_c4Imp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_S25_c4Imp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_S25_c4Imp.ExtendedProperties.Add("ExtDescrizioneOrg", "RS25 Altri fabb. strum. -Imp.  (c.4)")

            Me.Columns.Add(dcX804_S25_c4Imp)

            ' Filler07 and Filler08 have length 12, the same as the VAT totals that follow, and
            ' not 10 like the fillers among the expense lines.
            Me.dcX804_Filler07 = New DataColumn("X804_Filler07", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Filler07.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Filler07.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_Filler07.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Filler07.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Filler07.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")

            Me.Columns.Add(dcX804_Filler07)

            Me.dcX804_Filler08 = New DataColumn("X804_Filler08", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Filler08.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Filler08.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_Filler08.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Filler08.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Filler08.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")

            Me.Columns.Add(dcX804_Filler08)

            Me.dcX804_EsenteIva = New DataColumn("X804_EsenteIva", GetType(Boolean), Nothing, System.Data.MappingType.Element)

            Me.dcX804_EsenteIva.DefaultValue = CType(False, Boolean)

            Me.dcX804_EsenteIva.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX804_EsenteIva.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX804_EsenteIva.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_EsenteIva.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_EsenteIva.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo G15 - Esenzione I.V.A.")

            Me.Columns.Add(dcX804_EsenteIva)

            ' The VAT totals from VolAff through AltraIva carry ExtLenCampoOrg 12, while the
            ' income and expense lines carry 10. As with all Decimal columns, the table does not
            ' enforce that width.
            Me.dcX804_VolAff = New DataColumn("X804_VolAff", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_VolAff.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_VolAff.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_VolAff.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_VolAff.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_VolAff.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo G16 - Volume d'affari")

            Me.Columns.Add(dcX804_VolAff)

            Me.dcX804_AltreOp = New DataColumn("X804_AltreOp", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_AltreOp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_AltreOp.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_AltreOp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_AltreOp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_AltreOp.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo G17 - Altre operazioni")

            Me.Columns.Add(dcX804_AltreOp)

            ' G17_StudiB follows AltreOp, and both come from rigo G17. They are independent
            ' columns, so the table does not require one to be part of the other.
            Me.dcX804_G17_StudiB = New DataColumn("X804_G17_StudiB", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_G17_StudiB.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_G17_StudiB.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_G17_StudiB.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_G17_StudiB.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_G17_StudiB.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo G17 - Op. da att. di intratt.")

            Me.Columns.Add(dcX804_G17_StudiB)

            Me.dcX804_Iva = New DataColumn("X804_Iva", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Iva.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Iva.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_Iva.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Iva.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Iva.ExtendedProperties.Add("ExtDescrizioneOrg", "I.V.A. sulle operazioni imponibili")

            Me.Columns.Add(dcX804_Iva)

            ' SplitPayment, IvaDiCuiAnniPrec and IvaDiCuiAnnoCorr are separate Decimal columns
            ' with no expression. The table does not keep them consistent with Iva, and any
            ' relation between them is up to the code that fills the row.
            Me.dcX804_SplitPayment = New DataColumn("X804_SplitPayment", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_SplitPayment.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_SplitPayment.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_SplitPayment.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_SplitPayment.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_SplitPayment.ExtendedProperties.Add("ExtDescrizioneOrg", "I.V.A. su operazioni di split payment")

            Me.Columns.Add(dcX804_SplitPayment)

            Me.dcX804_IvaDiCuiAnniPrec = New DataColumn("X804_IvaDiCuiAnniPrec", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtDescrizioneOrg", "I.V.A. rel. alle op. effettuate in")

            Me.Columns.Add(dcX804_IvaDiCuiAnniPrec)

            Me.dcX804_IvaDiCuiAnnoCorr = New DataColumn("X804_IvaDiCuiAnnoCorr", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtDescrizioneOrg", "I.V.A. rel. alle op. effettuate nell'")

            Me.Columns.Add(dcX804_IvaDiCuiAnnoCorr)

            ' G19_StudiC and AltraIva both come from rigo G19 and both start as DBNull. Each must
            ' be set on bridator own.
            Me.dcX804_G19_StudiC = New DataColumn("X804_G19_StudiC", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_G19_StudiC.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_G19_StudiC.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_G19_StudiC.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_G19_StudiC.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_G19_StudiC.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo G19 - I.V.A. detraibile forf.")

            Me.Columns.Add(dcX804_G19_StudiC)

            Me.dcX804_AltraIva = New DataColumn("X804_AltraIva", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_AltraIva.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_AltraIva.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_AltraIva.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_AltraIva.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_AltraIva.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo G19 - Altra IVA")

            Me.Columns.Add(dcX804_AltraIva)

            ' Filler06 is added after Filler07 and Filler08 and before Filler09, so filler numbers
            ' do not follow column position. Sorting columns by name, or rebuilding them from a
            ' numbered list, would put this column at the wrong ordinal. It has to stay between
            ' AltraIva and H_ValBeniStr.
            Me.dcX804_Filler06 = New DataColumn("X804_Filler06", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Filler06.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Filler06.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_Filler06.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Filler06.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Filler06.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")

            Me.Columns.Add(dcX804_Filler06)

            ' H_ValBeniStr lies between Filler06 and Filler09, apart from the other VAT columns.
            ' Bridator width is 12 while both neighbouring fillers are 10.
            Me.dcX804_H_ValBeniStr = New DataColumn("X804_H_ValBeniStr", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_H_ValBeniStr.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_H_ValBeniStr.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX804_H_ValBeniStr.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_H_ValBeniStr.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_H_ValBeniStr.ExtendedProperties.Add("ExtDescrizioneOrg", "H01 di cui valore relativo a beni")

            Me.Columns.Add(dcX804_H_ValBeniStr)

            Me.dcX804_Filler09 = New DataColumn("X804_Filler09", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_Filler09.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_Filler09.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_Filler09.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_Filler09.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_Filler09.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")

            Me.Columns.Add(dcX804_Filler09)

            ' E18A is added last, after Filler09, and not next to E18. Bridator ordinal is therefore
            ' the highest in the table. Any code that finds it by position depends on it staying
            ' last, and a new column added after it would take that place.
            Me.dcX804_E18A = New DataColumn("X804_E18A", GetType(Decimal), Nothing, System.Data.MappingType.Element)

            Me.dcX804_E18A.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX804_E18A.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX804_E18A.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX804_E18A.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX804_E18A.ExtendedProperties.Add("ExtDescrizioneOrg", "RE18A Reddito detassato")

            Me.Columns.Add(dcX804_E18A)

        End Sub

    End Class

End Class
