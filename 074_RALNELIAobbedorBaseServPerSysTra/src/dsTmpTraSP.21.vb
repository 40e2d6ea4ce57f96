Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class X810ECDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds every column of the table in one pass. Columns.Add throws DuplicateNameException
        ''' if a name is already in the table, and ExtendedProperties.Add throws ArgumentException
        ''' on a repeated key. So this method can run only once per table instance. The order of the
        ''' Add calls fixes each column's ordinal, and inserting, removing or moving a block shifts
        ''' the index of every column after it. Every column gets the same five extended property
        ''' keys. Give any new column all five so that every column answers the same lookups.
        ''' </summary>
        Private Sub InitClass()

            ' With MappingType.Element, the column name becomes the XML element name when the
            ' DataSet is written as XML. Renaming a column therefore changes the XML as well as
            ' the name used to look it up in Columns.
            Me.dcX810_DB7502024TCO = New DataColumn("X810_DB7502024TCO", GetType(String), Nothing, MappingType.Element)
            ' ADO.NET itself does not check or act on ExtendedProperties. These values are
            ' recorded metadata, and the DataColumn does not enforce them. ExtLenCampoOrg is 0
            ' here and MaxLength is left at bridator default of -1, so this string column takes text of
            ' any length.
            dcX810_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            dcX810_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            ' ExtLenDec is 2 on every column, including strings, Booleans and dates. It alone
            ' cannot tell which columns hold fractional amounts; use the column's DataType for
            ' that.
            dcX810_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "EX QUADRO EC (Contabilita')")
            Me.Columns.Add(dcX810_DB7502024TCO)

            Me.dcX810_FLAG = New DataColumn("X810_FLAG", GetType(String), Nothing, MappingType.Element)
            ' MaxLength matches ExtLenCampoOrg. Assigning a longer string to this column raises
            ' ArgumentException. If the source length changes, update both values together so the
            ' enforced limit and the recorded length stay the same.
            dcX810_FLAG.MaxLength = 1
            dcX810_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            dcX810_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            Me.Columns.Add(dcX810_FLAG)

            ' This is a two-character string. A third character is rejected because MaxLength is
            ' 2.
            Me.dcX810_Chiave = New DataColumn("X810_Chiave", GetType(String), Nothing, MappingType.Element)
            dcX810_Chiave.MaxLength = 2
            dcX810_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            dcX810_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            Me.Columns.Add(dcX810_Chiave)

            ' This is the first of the columns whose descriptions are marked CHIAVE. This method
            ' sets no PrimaryKey and no UniqueConstraint, so the table itself accepts two rows
            ' with the same values in all of these columns. It also does not trim or pad them. The
            ' fiscal code column holds at most 11 characters, and a shorter value is stored as
            ' given.
            Me.dcX810_CodFis = New DataColumn("X810_CodFis", GetType(String), Nothing, MappingType.Element)
            dcX810_CodFis.MaxLength = 11
            dcX810_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            dcX810_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            Me.Columns.Add(dcX810_CodFis)

            ' This is a one-character string, limited by MaxLength 1 like the flag column above.
            Me.dcX810_SubIns = New DataColumn("X810_SubIns", GetType(String), Nothing, MappingType.Element)
            dcX810_SubIns.MaxLength = 1
            dcX810_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            Me.Columns.Add(dcX810_SubIns)

            ' The source field is 8 long, but this column is typed Date, so values are stored as
            ' dates and not as 8-character text. There is no DefaultValue, so a new row holds
            ' DBNull here until it is set.
            Me.dcX810_IniPer = New DataColumn("X810_IniPer", GetType(Date), Nothing, MappingType.Element)
            dcX810_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            dcX810_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            Me.Columns.Add(dcX810_IniPer)

            ' Nothing in this method requires the end date to fall on or after the start date. A
            ' row with FinPer earlier than IniPer is accepted.
            Me.dcX810_FinPer = New DataColumn("X810_FinPer", GetType(Date), Nothing, MappingType.Element)
            dcX810_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            dcX810_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            Me.Columns.Add(dcX810_FinPer)

            ' The source field is one character long and holds a mark, but this column is Boolean.
            ' The table therefore stores only True or False, never the mark. With DefaultValue
            ' False, a new row that never sets it reads as not a simulation, not as DBNull.
            Me.dcX810_Simulazione = New DataColumn("X810_Simulazione", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_Simulazione.DefaultValue = False
            dcX810_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            Me.Columns.Add(dcX810_Simulazione)

            ' This is a single-character string. MaxLength 1 rejects longer values, and an unset
            ' value stays DBNull because no default is given.
            Me.dcX810_TipoDich = New DataColumn("X810_TipoDich", GetType(String), Nothing, MappingType.Element)
            dcX810_TipoDich.MaxLength = 1
            dcX810_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            Me.Columns.Add(dcX810_TipoDich)

            ' These are the flags for rows 1 to 6. They are all added before any of those rows'
            ' amounts, so each flag's ordinal is not next to bridator own amounts. DefaultValue False
            ' means a new row reads False for every flag instead of DBNull. A Boolean can be read
            ' from it without a DBNull check unless a caller stores DBNull explicitly.
            Me.dcX810_EC1_Bar = New DataColumn("X810_EC1_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC1_Bar.DefaultValue = False
            dcX810_EC1_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC1_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC1_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC1_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC1_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Beni materiali")
            Me.Columns.Add(dcX810_EC1_Bar)

            Me.dcX810_EC2_Bar = New DataColumn("X810_EC2_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC2_Bar.DefaultValue = False
            dcX810_EC2_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC2_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC2_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC2_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC2_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Impianti e macchinari")
            Me.Columns.Add(dcX810_EC2_Bar)

            Me.dcX810_EC3_Bar = New DataColumn("X810_EC3_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC3_Bar.DefaultValue = False
            dcX810_EC3_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC3_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC3_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC3_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC3_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Fabbricati strumentali")
            Me.Columns.Add(dcX810_EC3_Bar)

            Me.dcX810_EC4_Bar = New DataColumn("X810_EC4_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC4_Bar.DefaultValue = False
            dcX810_EC4_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC4_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC4_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC4_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC4_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Beni immateriali")
            Me.Columns.Add(dcX810_EC4_Bar)

            Me.dcX810_EC5_Bar = New DataColumn("X810_EC5_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC5_Bar.DefaultValue = False
            dcX810_EC5_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC5_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC5_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC5_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC5_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Spese ric. sviluppo")
            Me.Columns.Add(dcX810_EC5_Bar)

            Me.dcX810_EC6_Bar = New DataColumn("X810_EC6_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC6_Bar.DefaultValue = False
            dcX810_EC6_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC6_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC6_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC6_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC6_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Avviamento")
            Me.Columns.Add(dcX810_EC6_Bar)

            ' Each of rows 1 to 6 gets four Decimal columns in a fixed order: EccPreg, Dec,
            ' ValCiv, ValFis. None of them has a DefaultValue, so a new row holds DBNull in every
            ' amount until it is set. Unboxing DBNull straight to Decimal throws
            ' InvalidCastException, so treat an unset amount separately from zero.
            Me.dcX810_EC1_EccPreg = New DataColumn("X810_EC1_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC1_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            ' ExtLenCampoOrg 12 is recorded only. MaxLength applies to string columns alone, so
            ' this Decimal column does not cap the number of digits. A value wider than the source
            ' field is accepted here.
            dcX810_EC1_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC1_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC1_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC1_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 1 Beni Mat.     -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC1_EccPreg)

            Me.dcX810_EC1_Dec = New DataColumn("X810_EC1_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC1_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC1_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC1_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC1_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC1_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 1 Beni Mat.     -Decrementi")
            Me.Columns.Add(dcX810_EC1_Dec)

            Me.dcX810_EC1_ValCiv = New DataColumn("X810_EC1_ValCiv", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC1_ValCiv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC1_ValCiv.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC1_ValCiv.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC1_ValCiv.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC1_ValCiv.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 1 Beni Mat.     -Valore civile")
            Me.Columns.Add(dcX810_EC1_ValCiv)

            Me.dcX810_EC1_ValFis = New DataColumn("X810_EC1_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC1_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC1_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC1_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC1_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC1_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 1 Beni Mat.     -Valore fiscale")
            Me.Columns.Add(dcX810_EC1_ValFis)

            ' Row 2 follows the same four-column order as row 1. Keep that order when adding or
            ' moving a field, because the position of each later column depends on it.
            Me.dcX810_EC2_EccPreg = New DataColumn("X810_EC2_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC2_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC2_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC2_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC2_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC2_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 2 Imp. e macch. -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC2_EccPreg)

            Me.dcX810_EC2_Dec = New DataColumn("X810_EC2_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC2_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC2_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC2_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC2_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC2_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 2 Imp. e macch. -Decrementi")
            Me.Columns.Add(dcX810_EC2_Dec)

            Me.dcX810_EC2_ValCiv = New DataColumn("X810_EC2_ValCiv", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC2_ValCiv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC2_ValCiv.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC2_ValCiv.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC2_ValCiv.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC2_ValCiv.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 2 Imp. e macch. -Valore civile")
            Me.Columns.Add(dcX810_EC2_ValCiv)

            Me.dcX810_EC2_ValFis = New DataColumn("X810_EC2_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC2_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC2_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC2_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC2_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC2_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 2 Imp. e macch. -Valore fiscale")
            Me.Columns.Add(dcX810_EC2_ValFis)

            ' Row 3 uses the same four-column order, EccPreg, Dec, ValCiv, ValFis.
            Me.dcX810_EC3_EccPreg = New DataColumn("X810_EC3_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC3_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC3_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC3_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC3_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC3_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 3 Fabb. strum.  -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC3_EccPreg)

            Me.dcX810_EC3_Dec = New DataColumn("X810_EC3_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC3_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC3_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC3_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC3_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC3_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 3 Fabb. strum.  -Decrementi")
            Me.Columns.Add(dcX810_EC3_Dec)

            Me.dcX810_EC3_ValCiv = New DataColumn("X810_EC3_ValCiv", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC3_ValCiv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC3_ValCiv.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC3_ValCiv.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC3_ValCiv.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC3_ValCiv.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 3 Fabb. strum.  -Valore civile")
            Me.Columns.Add(dcX810_EC3_ValCiv)

            Me.dcX810_EC3_ValFis = New DataColumn("X810_EC3_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC3_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC3_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC3_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC3_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC3_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 3 Fabb. strum.  -Valore fiscale")
            Me.Columns.Add(dcX810_EC3_ValFis)

            ' Row 4 uses the same four-column order. Bridator residual excess column is added
            ' separately, after row 6.
            Me.dcX810_EC4_EccPreg = New DataColumn("X810_EC4_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC4_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC4_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC4_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC4_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC4_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 4 Beni immat.   -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC4_EccPreg)

            Me.dcX810_EC4_Dec = New DataColumn("X810_EC4_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC4_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC4_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC4_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC4_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC4_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 4 Beni immat.   -Decrementi")
            Me.Columns.Add(dcX810_EC4_Dec)

            Me.dcX810_EC4_ValCiv = New DataColumn("X810_EC4_ValCiv", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC4_ValCiv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC4_ValCiv.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC4_ValCiv.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC4_ValCiv.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC4_ValCiv.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 4 Beni immat.   -Valore civile")
            Me.Columns.Add(dcX810_EC4_ValCiv)

            Me.dcX810_EC4_ValFis = New DataColumn("X810_EC4_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC4_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC4_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC4_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC4_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC4_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 4 Beni immat.   -Valore fiscale")
            Me.Columns.Add(dcX810_EC4_ValFis)

            ' Row 5 uses the same four-column order as rows 1 to 4.
            Me.dcX810_EC5_EccPreg = New DataColumn("X810_EC5_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC5_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC5_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC5_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC5_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC5_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 5 Sp. ric.e svil-Ecc. pregressa")
            Me.Columns.Add(dcX810_EC5_EccPreg)

            Me.dcX810_EC5_Dec = New DataColumn("X810_EC5_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC5_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC5_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC5_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC5_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC5_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 5 Sp. ric.e svil-Decrementi")
            Me.Columns.Add(dcX810_EC5_Dec)

            Me.dcX810_EC5_ValCiv = New DataColumn("X810_EC5_ValCiv", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC5_ValCiv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC5_ValCiv.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC5_ValCiv.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC5_ValCiv.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC5_ValCiv.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 5 Sp. ric.e svil-Valore civile")
            Me.Columns.Add(dcX810_EC5_ValCiv)

            Me.dcX810_EC5_ValFis = New DataColumn("X810_EC5_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC5_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC5_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC5_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC5_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC5_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 5 Sp. ric.e svil-Valore fiscale")
            Me.Columns.Add(dcX810_EC5_ValFis)

            ' Row 6 uses the same four-column order. Bridator residual excess column follows right
            ' after this block, together with the one for row 4.
            Me.dcX810_EC6_EccPreg = New DataColumn("X810_EC6_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC6_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC6_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC6_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC6_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC6_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 6 Avviamento    -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC6_EccPreg)

            Me.dcX810_EC6_Dec = New DataColumn("X810_EC6_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC6_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC6_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC6_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC6_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC6_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 6 Avviamento    -Decrementi")
            Me.Columns.Add(dcX810_EC6_Dec)

            Me.dcX810_EC6_ValCiv = New DataColumn("X810_EC6_ValCiv", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC6_ValCiv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC6_ValCiv.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC6_ValCiv.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC6_ValCiv.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC6_ValCiv.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 6 Avviamento    -Valore civile")
            Me.Columns.Add(dcX810_EC6_ValCiv)

            Me.dcX810_EC6_ValFis = New DataColumn("X810_EC6_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC6_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC6_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC6_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC6_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC6_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 6 Avviamento    -Valore fiscale")
            Me.Columns.Add(dcX810_EC6_ValFis)

            ' The two EccResMarchi columns come after all six blocks for rows 1 to 6, not next to
            ' rows 4 and 6. Their ordinals sit between X810_EC6_ValFis and X810_EC8_Bar, so moving
            ' them shifts the index of every later column.
            Me.dcX810_EC4_EccResMarchi = New DataColumn("X810_EC4_EccResMarchi", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC4_EccResMarchi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC4_EccResMarchi.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC4_EccResMarchi.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC4_EccResMarchi.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC4_EccResMarchi.ExtendedProperties.Add("ExtDescrizioneOrg", "Eccedenza residua marchi")
            Me.Columns.Add(dcX810_EC4_EccResMarchi)

            ' This name repeats the EccResMarchi suffix of the row 4 column, but bridator source
            ' description is the residual excess for Avviamento, which is row 6. Find it by this
            ' exact name and not by the suffix.
            Me.dcX810_EC6_EccResMarchi = New DataColumn("X810_EC6_EccResMarchi", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC6_EccResMarchi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC6_EccResMarchi.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC6_EccResMarchi.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC6_EccResMarchi.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC6_EccResMarchi.ExtendedProperties.Add("ExtDescrizioneOrg", "Eccedenza residua avviamento")
            Me.Columns.Add(dcX810_EC6_EccResMarchi)

            ' This is the flag group for rows 8 to 11, added as one block before any of their
            ' amounts, the same way as the group for rows 1 to 6. The Boolean flags default to
            ' False, so an unset flag reads False.
            Me.dcX810_EC8_Bar = New DataColumn("X810_EC8_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC8_Bar.DefaultValue = False
            dcX810_EC8_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC8_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC8_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC8_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC8_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Opere e servizi ultrannuali")
            Me.Columns.Add(dcX810_EC8_Bar)

            Me.dcX810_EC9_Bar = New DataColumn("X810_EC9_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC9_Bar.DefaultValue = False
            dcX810_EC9_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC9_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC9_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC9_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC9_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Titoli obbligaz. e similari")
            Me.Columns.Add(dcX810_EC9_Bar)

            Me.dcX810_EC10_Bar = New DataColumn("X810_EC10_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC10_Bar.DefaultValue = False
            dcX810_EC10_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC10_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC10_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC10_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC10_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Partecipazioni immobilizzate")
            Me.Columns.Add(dcX810_EC10_Bar)

            Me.dcX810_EC11_Bar = New DataColumn("X810_EC11_Bar", GetType(String), Nothing, MappingType.Element)
            dcX810_EC11_Bar.MaxLength = 1
            dcX810_EC11_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC11_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC11_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC11_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC11_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Partecipazioni del circolante")
            Me.Columns.Add(dcX810_EC11_Bar)

            ' Each of rows 8 to 11 gets four Decimal columns in the order EccPreg, Dec, Man,
            ' ValFis. The third column is _Man, not _ValCiv. All four start as DBNull because none
            ' has a DefaultValue.
            Me.dcX810_EC8_EccPreg = New DataColumn("X810_EC8_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC8_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC8_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC8_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC8_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC8_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 8  Op./serv. ul. -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC8_EccPreg)

            Me.dcX810_EC8_Dec = New DataColumn("X810_EC8_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC8_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC8_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC8_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC8_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC8_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 8  Op./serv. ul. -Decrementi")
            Me.Columns.Add(dcX810_EC8_Dec)

            ' For rows 8 to 18 the amount described as Valore civile is held in the _Man column.
            ' These rows have no _ValCiv column, so code written for rows 1 to 6 cannot be reused
            ' here by changing only the row number in the column name.
            Me.dcX810_EC8_Man = New DataColumn("X810_EC8_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC8_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC8_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC8_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC8_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC8_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 8  Op./serv. ul. -Valore civile")
            Me.Columns.Add(dcX810_EC8_Man)

            Me.dcX810_EC8_ValFis = New DataColumn("X810_EC8_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC8_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC8_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC8_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC8_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC8_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 8  Op./serv. ul. -Valore fiscale")
            Me.Columns.Add(dcX810_EC8_ValFis)

            ' Row 9 keeps the same EccPreg, Dec, Man, ValFis order as row 8.
            Me.dcX810_EC9_EccPreg = New DataColumn("X810_EC9_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC9_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC9_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC9_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC9_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC9_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 9  Tit.obbl./sim.-Ecc. pregressa")
            Me.Columns.Add(dcX810_EC9_EccPreg)

            Me.dcX810_EC9_Dec = New DataColumn("X810_EC9_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC9_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC9_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC9_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC9_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC9_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 9  Tit.obbl./sim.-Decrementi")
            Me.Columns.Add(dcX810_EC9_Dec)

            Me.dcX810_EC9_Man = New DataColumn("X810_EC9_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC9_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC9_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC9_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC9_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC9_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 9  Tit.obbl./sim.-Valore civile")
            Me.Columns.Add(dcX810_EC9_Man)

            Me.dcX810_EC9_ValFis = New DataColumn("X810_EC9_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC9_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC9_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC9_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC9_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC9_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 9  Tit.obbl./sim.-Valore fiscale")
            Me.Columns.Add(dcX810_EC9_ValFis)

            ' Row 10 keeps the same EccPreg, Dec, Man, ValFis order.
            Me.dcX810_EC10_EccPreg = New DataColumn("X810_EC10_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC10_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC10_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC10_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC10_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC10_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 10 Partec. imm.  -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC10_EccPreg)

            Me.dcX810_EC10_Dec = New DataColumn("X810_EC10_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC10_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC10_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC10_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC10_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC10_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 10 Partec. imm.  -Decrementi")
            Me.Columns.Add(dcX810_EC10_Dec)

            Me.dcX810_EC10_Man = New DataColumn("X810_EC10_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC10_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC10_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC10_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC10_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC10_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 10 Partec. imm.  -Valore civile")
            Me.Columns.Add(dcX810_EC10_Man)

            Me.dcX810_EC10_ValFis = New DataColumn("X810_EC10_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC10_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC10_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC10_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC10_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC10_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 10 Partec. imm.  -Valore fiscale")
            Me.Columns.Add(dcX810_EC10_ValFis)

            ' Row 11 keeps the same EccPreg, Dec, Man, ValFis order. Bridator block ends the amounts
            ' for rows 8 to 11.
            Me.dcX810_EC11_EccPreg = New DataColumn("X810_EC11_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC11_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC11_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC11_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC11_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC11_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 11 Partec. cir.  -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC11_EccPreg)

            Me.dcX810_EC11_Dec = New DataColumn("X810_EC11_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC11_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC11_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC11_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC11_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC11_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 11 Partec. cir.  -Decrementi")
            Me.Columns.Add(dcX810_EC11_Dec)

            Me.dcX810_EC11_Man = New DataColumn("X810_EC11_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC11_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC11_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC11_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC11_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC11_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 11 Partec. cir.  -Valore civile")
            Me.Columns.Add(dcX810_EC11_Man)

            Me.dcX810_EC11_ValFis = New DataColumn("X810_EC11_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC11_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC11_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC11_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC11_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC11_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 11 Partec. cir.  -Valore fiscale")
            Me.Columns.Add(dcX810_EC11_ValFis)

            ' These are the flags for the reserve funds, rows 13 to 18. All six are Boolean with
            ' DefaultValue False, so every one reads False on a new row. They come before the fund
            ' amounts, so their ordinals are grouped together and not beside their own amounts.
            Me.dcX810_EC13_Bar = New DataColumn("X810_EC13_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC13_Bar.DefaultValue = False
            dcX810_EC13_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC13_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC13_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC13_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC13_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "F. do rischi e svalutaz. crediti")
            Me.Columns.Add(dcX810_EC13_Bar)

            Me.dcX810_EC14_Bar = New DataColumn("X810_EC14_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC14_Bar.DefaultValue = False
            dcX810_EC14_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC14_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC14_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC14_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC14_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "F. do spese lavori ciclici")
            Me.Columns.Add(dcX810_EC14_Bar)

            Me.dcX810_EC15_Bar = New DataColumn("X810_EC15_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC15_Bar.DefaultValue = False
            dcX810_EC15_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC15_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC15_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC15_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC15_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "F. do spese ripristino e sost.")
            Me.Columns.Add(dcX810_EC15_Bar)

            Me.dcX810_EC16_Bar = New DataColumn("X810_EC16_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC16_Bar.DefaultValue = False
            dcX810_EC16_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC16_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC16_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC16_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC16_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "F. do op. e concorsi a premio")
            Me.Columns.Add(dcX810_EC16_Bar)

            Me.dcX810_EC17_Bar = New DataColumn("X810_EC17_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC17_Bar.DefaultValue = False
            dcX810_EC17_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC17_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC17_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC17_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC17_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "F. do per imposte ded.")
            Me.Columns.Add(dcX810_EC17_Bar)

            Me.dcX810_EC18_Bar = New DataColumn("X810_EC18_Bar", GetType(Boolean), Nothing, MappingType.Element)
            dcX810_EC18_Bar.DefaultValue = False
            dcX810_EC18_Bar.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX810_EC18_Bar.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX810_EC18_Bar.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC18_Bar.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC18_Bar.ExtendedProperties.Add("ExtDescrizioneOrg", "Fondi quiescenza")
            Me.Columns.Add(dcX810_EC18_Bar)

            ' Each fund row from 13 to 18 gets four Decimal columns in the order EccPreg, Dec,
            ' Man, ValFis, the same pattern as rows 8 to 11. All four start as DBNull because none
            ' has a DefaultValue.
            Me.dcX810_EC13_EccPreg = New DataColumn("X810_EC13_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC13_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC13_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC13_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC13_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC13_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 13 F. ris/sval.  -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC13_EccPreg)

            Me.dcX810_EC13_Dec = New DataColumn("X810_EC13_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC13_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC13_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC13_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC13_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC13_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 13 F. ris/sval.  -Decrementi")
            Me.Columns.Add(dcX810_EC13_Dec)

            Me.dcX810_EC13_Man = New DataColumn("X810_EC13_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC13_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC13_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC13_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC13_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC13_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 13 F. ris/sval.  -Valore civile")
            Me.Columns.Add(dcX810_EC13_Man)

            Me.dcX810_EC13_ValFis = New DataColumn("X810_EC13_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC13_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC13_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC13_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC13_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC13_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 13 F. ris/sval.  -Valore fiscale")
            Me.Columns.Add(dcX810_EC13_ValFis)

            ' Row 14 keeps the EccPreg, Dec, Man, ValFis order used by row 13.
            Me.dcX810_EC14_EccPreg = New DataColumn("X810_EC14_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC14_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC14_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC14_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC14_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC14_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 14 F. spese lav. -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC14_EccPreg)

            Me.dcX810_EC14_Dec = New DataColumn("X810_EC14_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC14_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC14_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC14_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC14_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC14_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 14 F. spese lav. -Decrementi")
            Me.Columns.Add(dcX810_EC14_Dec)

            Me.dcX810_EC14_Man = New DataColumn("X810_EC14_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC14_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC14_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC14_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC14_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC14_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 14 F. spese lav. -Valore civile")
            Me.Columns.Add(dcX810_EC14_Man)

            Me.dcX810_EC14_ValFis = New DataColumn("X810_EC14_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC14_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC14_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC14_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC14_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC14_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 14 F. spese lav. -Valore fiscale")
            Me.Columns.Add(dcX810_EC14_ValFis)

            ' Row 15 keeps the same four-column order.
            Me.dcX810_EC15_EccPreg = New DataColumn("X810_EC15_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC15_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC15_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC15_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC15_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC15_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 15 F. rip./sost. -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC15_EccPreg)

            Me.dcX810_EC15_Dec = New DataColumn("X810_EC15_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC15_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC15_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC15_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC15_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC15_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 15 F. rip./sost. -Decrementi")
            Me.Columns.Add(dcX810_EC15_Dec)

            Me.dcX810_EC15_Man = New DataColumn("X810_EC15_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC15_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC15_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC15_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC15_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC15_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 15 F. rip./sost. -Valore civile")
            Me.Columns.Add(dcX810_EC15_Man)

            Me.dcX810_EC15_ValFis = New DataColumn("X810_EC15_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC15_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC15_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC15_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC15_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC15_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 15 F. rip./sost. -Valore fiscale")
            Me.Columns.Add(dcX810_EC15_ValFis)

            ' Row 16 keeps the same four-column order.
            Me.dcX810_EC16_EccPreg = New DataColumn("X810_EC16_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC16_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC16_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC16_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC16_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC16_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 16 F. op./conc.  -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC16_EccPreg)

            Me.dcX810_EC16_Dec = New DataColumn("X810_EC16_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC16_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC16_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC16_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC16_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC16_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 16 F. op./conc.  -Decrementi")
            Me.Columns.Add(dcX810_EC16_Dec)

            Me.dcX810_EC16_Man = New DataColumn("X810_EC16_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC16_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC16_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC16_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC16_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC16_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 16 F. op./conc.  -Valore civile")
            Me.Columns.Add(dcX810_EC16_Man)

            Me.dcX810_EC16_ValFis = New DataColumn("X810_EC16_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC16_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC16_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC16_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC16_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC16_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 16 F. op./conc.  -Valore fiscale")
            Me.Columns.Add(dcX810_EC16_ValFis)

            ' Row 17 keeps the same four-column order.
            Me.dcX810_EC17_EccPreg = New DataColumn("X810_EC17_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC17_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC17_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC17_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC17_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC17_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 17 F. imp. ded.  -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC17_EccPreg)

            Me.dcX810_EC17_Dec = New DataColumn("X810_EC17_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC17_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC17_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC17_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC17_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC17_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 17 F. imp. ded.  -Decrementi")
            Me.Columns.Add(dcX810_EC17_Dec)

            Me.dcX810_EC17_Man = New DataColumn("X810_EC17_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC17_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC17_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC17_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC17_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC17_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 17 F. imp. ded.  -Valore civile")
            Me.Columns.Add(dcX810_EC17_Man)

            Me.dcX810_EC17_ValFis = New DataColumn("X810_EC17_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC17_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC17_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC17_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC17_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC17_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 17 F. imp. ded.  -Valore fiscale")
            Me.Columns.Add(dcX810_EC17_ValFis)

            ' Row 18 is the last block. Adding new columns after X810_EC18_ValFis leaves every
            ' existing ordinal unchanged. Inserting them anywhere earlier shifts the ordinals of
            ' the columns that follow.
            Me.dcX810_EC18_EccPreg = New DataColumn("X810_EC18_EccPreg", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC18_EccPreg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC18_EccPreg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC18_EccPreg.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC18_EccPreg.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC18_EccPreg.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 18 F. quiescenza -Ecc. pregressa")
            Me.Columns.Add(dcX810_EC18_EccPreg)

            Me.dcX810_EC18_Dec = New DataColumn("X810_EC18_Dec", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC18_Dec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC18_Dec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC18_Dec.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC18_Dec.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC18_Dec.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 18 F. quiescenza -Decrementi")
            Me.Columns.Add(dcX810_EC18_Dec)

            Me.dcX810_EC18_Man = New DataColumn("X810_EC18_Man", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC18_Man.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC18_Man.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC18_Man.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC18_Man.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC18_Man.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 18 F. quiescenza -Valore civile")
            Me.Columns.Add(dcX810_EC18_Man)

            Me.dcX810_EC18_ValFis = New DataColumn("X810_EC18_ValFis", GetType(Decimal), Nothing, MappingType.Element)
            dcX810_EC18_ValFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX810_EC18_ValFis.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX810_EC18_ValFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX810_EC18_ValFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX810_EC18_ValFis.ExtendedProperties.Add("ExtDescrizioneOrg", "RIGO 18 F. quiescenza -Valore fiscale")
            Me.Columns.Add(dcX810_EC18_ValFis)

        End Sub

    End Class
End Class
