Option Strict Off
Option Explicit On

Partial Public Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_185DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' This method builds the whole schema: 279 columns and one constraint. Columns.Add
        ''' appends, so the order of the calls below fixes each column's ordinal. Anything that
        ''' reads or writes columns by index, or relies on their order, depends on this sequence.
        ''' The name strings are what a Rows(...)(name) lookup uses. With MappingType.Element, they
        ''' are also the element names produced by WriteXml and expected by ReadXml. Renaming a
        ''' string changes both. No column is given an expression, since the third argument is
        ''' Nothing in every call, so every value is stored as set and none is computed from other
        ''' columns.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is enforced when a value is assigned: storing a string longer than the
            ' limit throws an ArgumentException instead of truncating. Here FLAG accepts at most
            ' one character.
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)

            ' ChiavePadre is limited to four characters and takes part in the primary key. An
            ' over-length key value is rejected on assignment, before any uniqueness check
            ' happens.
            dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry is only metadata in ExtendedProperties; ADO.NET itself does not act
            ' on it. Only ChiavePadre, ChiaveCustom and ChiaveMov carry it. Code that reads this
            ' flag therefore sees a three-column key, while the key actually enforced by the
            ' constraint at the end of this method has five columns, adding Sys_ProcessId and
            ' Sys_UserNumber. Keep the flag and the constraint in step when either changes.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)

            ' ChiaveCustom is limited to three characters, one fewer than ChiavePadre and
            ' ChiaveMov. Values that fit the other key columns may not fit this one.
            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)

            ' ChiaveMov is the third key column with a "PK" flag. Bridator four-character limit matches
            ' ChiavePadre.
            dcChiaveMov = New System.Data.DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveMov)

            ' CodFis allows up to sixteen characters. Length is the only rule the table applies;
            ' the content is not otherwise checked here.
            dcCodFis = New System.Data.DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodFis.MaxLength = 16
            Columns.Add(dcCodFis)

            ' CognNom holds up to forty characters, so longer names are rejected on assignment
            ' rather than shortened.
            dcCognNom = New System.Data.DataColumn("CognNom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCognNom.MaxLength = 40
            Columns.Add(dcCognNom)

            ' Qualifica, like FLAG and Sesso, accepts a single character. Assigning a longer
            ' string throws instead of keeping the first character.
            dcQualifica = New System.Data.DataColumn("Qualifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcQualifica.MaxLength = 1
            Columns.Add(dcQualifica)

            ' DatNas is held as text of at most eight characters, not as a DateTime. The table
            ' applies no date check, so any string of eight or fewer characters is accepted, and
            ' sorting or comparing on this column is a string comparison.
            dcDatNas = New System.Data.DataColumn("DatNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatNas.MaxLength = 8
            Columns.Add(dcDatNas)

            ' Sesso is limited to one character. No list of allowed values is defined by this
            ' table.
            dcSesso = New System.Data.DataColumn("Sesso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSesso.MaxLength = 1
            Columns.Add(dcSesso)

            ' ComNas allows twenty-four characters, while ComRes further down allows only twenty.
            ' A value that fits one of these columns may be rejected by the other.
            dcComNas = New System.Data.DataColumn("ComNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComNas.MaxLength = 24
            Columns.Add(dcComNas)

            ' ProNas and ProRes are limited to two characters each.
            dcProNas = New System.Data.DataColumn("ProNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProNas.MaxLength = 2
            Columns.Add(dcProNas)

            ' IndRes is limited to twenty-four characters.
            dcIndRes = New System.Data.DataColumn("IndRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIndRes.MaxLength = 24
            Columns.Add(dcIndRes)

            ' CapRes is stored as text of at most five characters, so leading zeros are kept. A
            ' numeric column type would drop them.
            dcCapRes = New System.Data.DataColumn("CapRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCapRes.MaxLength = 5
            Columns.Add(dcCapRes)

            dcComRes = New System.Data.DataColumn("ComRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComRes.MaxLength = 20
            Columns.Add(dcComRes)

            dcProRes = New System.Data.DataColumn("ProRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProRes.MaxLength = 2
            Columns.Add(dcProRes)

            ' Part is the only Decimal column, so it can hold a fractional value such as 33.33,
            ' which none of the Int64 columns can store. MaxLength does not apply to non-string
            ' columns, so none is set.
            dcPart = New System.Data.DataColumn("Part", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcPart)

            ' Each of the nineteen credit slots adds four columns in the order CodCred, AnnoRif,
            ' ImpDistr, Quota. Slot n starts at position 16 + 4 × (n − 1), counting FLAG as 0. For
            ' example, slot 1 starts at 16, slot 2 at 20 and slot 19 at 88. The slots run
            ' contiguously up to Quota_019 at position 91.
            dcCodCred_001 = New System.Data.DataColumn("CodCred_001", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_001.MaxLength = 2
            Columns.Add(dcCodCred_001)

            ' AnnoRif values are four-character text, not numbers. The table does not check that
            ' they are numeric, and comparisons on them are string comparisons.
            dcAnnoRif_001 = New System.Data.DataColumn("AnnoRif_001", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_001.MaxLength = 4
            Columns.Add(dcAnnoRif_001)

            ' The ImpDistr and Quota columns of each slot are Int64 and hold whole numbers only.
            ' No column here sets a DefaultValue, so a new row starts with DBNull in each of them
            ' rather than 0. Code that totals amounts has to treat DBNull as absent, not as zero.
            dcImpDistr_001 = New System.Data.DataColumn("ImpDistr_001", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_001)

            dcQuota_001 = New System.Data.DataColumn("Quota_001", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_001)

            dcCodCred_002 = New System.Data.DataColumn("CodCred_002", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_002.MaxLength = 2
            Columns.Add(dcCodCred_002)

            dcAnnoRif_002 = New System.Data.DataColumn("AnnoRif_002", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_002.MaxLength = 4
            Columns.Add(dcAnnoRif_002)

            dcImpDistr_002 = New System.Data.DataColumn("ImpDistr_002", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_002)

            dcQuota_002 = New System.Data.DataColumn("Quota_002", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_002)

            dcCodCred_003 = New System.Data.DataColumn("CodCred_003", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_003.MaxLength = 2
            Columns.Add(dcCodCred_003)

            dcAnnoRif_003 = New System.Data.DataColumn("AnnoRif_003", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_003.MaxLength = 4
            Columns.Add(dcAnnoRif_003)

            dcImpDistr_003 = New System.Data.DataColumn("ImpDistr_003", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_003)

            dcQuota_003 = New System.Data.DataColumn("Quota_003", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_003)

            dcCodCred_004 = New System.Data.DataColumn("CodCred_004", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_004.MaxLength = 2
            Columns.Add(dcCodCred_004)

            dcAnnoRif_004 = New System.Data.DataColumn("AnnoRif_004", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_004.MaxLength = 4
            Columns.Add(dcAnnoRif_004)

            dcImpDistr_004 = New System.Data.DataColumn("ImpDistr_004", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_004)

            dcQuota_004 = New System.Data.DataColumn("Quota_004", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_004)

            dcCodCred_005 = New System.Data.DataColumn("CodCred_005", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_005.MaxLength = 2
            Columns.Add(dcCodCred_005)

            dcAnnoRif_005 = New System.Data.DataColumn("AnnoRif_005", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_005.MaxLength = 4
            Columns.Add(dcAnnoRif_005)

            dcImpDistr_005 = New System.Data.DataColumn("ImpDistr_005", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_005)

            dcQuota_005 = New System.Data.DataColumn("Quota_005", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_005)

            dcCodCred_006 = New System.Data.DataColumn("CodCred_006", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_006.MaxLength = 2
            Columns.Add(dcCodCred_006)

            dcAnnoRif_006 = New System.Data.DataColumn("AnnoRif_006", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_006.MaxLength = 4
            Columns.Add(dcAnnoRif_006)

            dcImpDistr_006 = New System.Data.DataColumn("ImpDistr_006", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_006)

            dcQuota_006 = New System.Data.DataColumn("Quota_006", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_006)

            dcCodCred_007 = New System.Data.DataColumn("CodCred_007", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_007.MaxLength = 2
            Columns.Add(dcCodCred_007)

            dcAnnoRif_007 = New System.Data.DataColumn("AnnoRif_007", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_007.MaxLength = 4
            Columns.Add(dcAnnoRif_007)

            dcImpDistr_007 = New System.Data.DataColumn("ImpDistr_007", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_007)

            dcQuota_007 = New System.Data.DataColumn("Quota_007", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_007)

            dcCodCred_008 = New System.Data.DataColumn("CodCred_008", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_008.MaxLength = 2
            Columns.Add(dcCodCred_008)

            dcAnnoRif_008 = New System.Data.DataColumn("AnnoRif_008", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_008.MaxLength = 4
            Columns.Add(dcAnnoRif_008)

            dcImpDistr_008 = New System.Data.DataColumn("ImpDistr_008", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_008)

            dcQuota_008 = New System.Data.DataColumn("Quota_008", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_008)

            dcCodCred_009 = New System.Data.DataColumn("CodCred_009", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_009.MaxLength = 2
            Columns.Add(dcCodCred_009)

            dcAnnoRif_009 = New System.Data.DataColumn("AnnoRif_009", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_009.MaxLength = 4
            Columns.Add(dcAnnoRif_009)

            dcImpDistr_009 = New System.Data.DataColumn("ImpDistr_009", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_009)

            dcQuota_009 = New System.Data.DataColumn("Quota_009", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_009)

            dcCodCred_010 = New System.Data.DataColumn("CodCred_010", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_010.MaxLength = 2
            Columns.Add(dcCodCred_010)

            dcAnnoRif_010 = New System.Data.DataColumn("AnnoRif_010", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_010.MaxLength = 4
            Columns.Add(dcAnnoRif_010)

            dcImpDistr_010 = New System.Data.DataColumn("ImpDistr_010", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_010)

            dcQuota_010 = New System.Data.DataColumn("Quota_010", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_010)

            dcCodCred_011 = New System.Data.DataColumn("CodCred_011", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_011.MaxLength = 2
            Columns.Add(dcCodCred_011)

            dcAnnoRif_011 = New System.Data.DataColumn("AnnoRif_011", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_011.MaxLength = 4
            Columns.Add(dcAnnoRif_011)

            dcImpDistr_011 = New System.Data.DataColumn("ImpDistr_011", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_011)

            dcQuota_011 = New System.Data.DataColumn("Quota_011", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_011)

            dcCodCred_012 = New System.Data.DataColumn("CodCred_012", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_012.MaxLength = 2
            Columns.Add(dcCodCred_012)

            dcAnnoRif_012 = New System.Data.DataColumn("AnnoRif_012", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_012.MaxLength = 4
            Columns.Add(dcAnnoRif_012)

            dcImpDistr_012 = New System.Data.DataColumn("ImpDistr_012", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_012)

            dcQuota_012 = New System.Data.DataColumn("Quota_012", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_012)

            dcCodCred_013 = New System.Data.DataColumn("CodCred_013", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_013.MaxLength = 2
            Columns.Add(dcCodCred_013)

            dcAnnoRif_013 = New System.Data.DataColumn("AnnoRif_013", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_013.MaxLength = 4
            Columns.Add(dcAnnoRif_013)

            dcImpDistr_013 = New System.Data.DataColumn("ImpDistr_013", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_013)

            dcQuota_013 = New System.Data.DataColumn("Quota_013", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_013)

            dcCodCred_014 = New System.Data.DataColumn("CodCred_014", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_014.MaxLength = 2
            Columns.Add(dcCodCred_014)

            dcAnnoRif_014 = New System.Data.DataColumn("AnnoRif_014", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_014.MaxLength = 4
            Columns.Add(dcAnnoRif_014)

            dcImpDistr_014 = New System.Data.DataColumn("ImpDistr_014", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_014)

            dcQuota_014 = New System.Data.DataColumn("Quota_014", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_014)

            dcCodCred_015 = New System.Data.DataColumn("CodCred_015", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_015.MaxLength = 2
            Columns.Add(dcCodCred_015)

            dcAnnoRif_015 = New System.Data.DataColumn("AnnoRif_015", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_015.MaxLength = 4
            Columns.Add(dcAnnoRif_015)

            dcImpDistr_015 = New System.Data.DataColumn("ImpDistr_015", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_015)

            dcQuota_015 = New System.Data.DataColumn("Quota_015", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_015)

            dcCodCred_016 = New System.Data.DataColumn("CodCred_016", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_016.MaxLength = 2
            Columns.Add(dcCodCred_016)

            dcAnnoRif_016 = New System.Data.DataColumn("AnnoRif_016", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_016.MaxLength = 4
            Columns.Add(dcAnnoRif_016)

            dcImpDistr_016 = New System.Data.DataColumn("ImpDistr_016", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_016)

            dcQuota_016 = New System.Data.DataColumn("Quota_016", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_016)

            dcCodCred_017 = New System.Data.DataColumn("CodCred_017", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_017.MaxLength = 2
            Columns.Add(dcCodCred_017)

            dcAnnoRif_017 = New System.Data.DataColumn("AnnoRif_017", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_017.MaxLength = 4
            Columns.Add(dcAnnoRif_017)

            dcImpDistr_017 = New System.Data.DataColumn("ImpDistr_017", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_017)

            dcQuota_017 = New System.Data.DataColumn("Quota_017", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_017)

            dcCodCred_018 = New System.Data.DataColumn("CodCred_018", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_018.MaxLength = 2
            Columns.Add(dcCodCred_018)

            dcAnnoRif_018 = New System.Data.DataColumn("AnnoRif_018", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_018.MaxLength = 4
            Columns.Add(dcAnnoRif_018)

            dcImpDistr_018 = New System.Data.DataColumn("ImpDistr_018", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_018)

            dcQuota_018 = New System.Data.DataColumn("Quota_018", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_018)

            ' This is the last of the nineteen credit slots. A twentieth slot would need new
            ' columns with new names, and inserting them here would move every later column by
            ' four positions.
            dcCodCred_019 = New System.Data.DataColumn("CodCred_019", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_019.MaxLength = 2
            Columns.Add(dcCodCred_019)

            dcAnnoRif_019 = New System.Data.DataColumn("AnnoRif_019", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_019.MaxLength = 4
            Columns.Add(dcAnnoRif_019)

            dcImpDistr_019 = New System.Data.DataColumn("ImpDistr_019", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_019)

            dcQuota_019 = New System.Data.DataColumn("Quota_019", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_019)

            ' This begins a block of 76 Int64 amount columns, covering columns 92 to 167 when FLAG
            ' is counted as column 0. Their Quota partners follow as a second block in the same
            ' order, not interleaved with them.
            dcImpN16Somme = New System.Data.DataColumn("ImpN16Somme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16Somme)

            dcImpN16Contr = New System.Data.DataColumn("ImpN16Contr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16Contr)

            dcImpN16Inden = New System.Data.DataColumn("ImpN16Inden", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16Inden)

            dcImpN16Enasarco = New System.Data.DataColumn("ImpN16Enasarco", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16Enasarco)

            dcImpN19c2 = New System.Data.DataColumn("ImpN19c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN19c2)

            dcImpN16c1 = New System.Data.DataColumn("ImpN16c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16c1)

            dcImpN17MutuiAgr = New System.Data.DataColumn("ImpN17MutuiAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17MutuiAgr)

            dcImpN17MutuiImm = New System.Data.DataColumn("ImpN17MutuiImm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17MutuiImm)

            dcImpN17MutuiMan = New System.Data.DataColumn("ImpN17MutuiMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17MutuiMan)

            dcImpN17ErogCalamStr = New System.Data.DataColumn("ImpN17ErogCalamStr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogCalamStr)

            dcImpN17Spese = New System.Data.DataColumn("ImpN17Spese", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17Spese)

            dcImpN17ErogStudio = New System.Data.DataColumn("ImpN17ErogStudio", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogStudio)

            dcImpN17ErogSpett = New System.Data.DataColumn("ImpN17ErogSpett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogSpett)

            dcImpN17ErogMusic = New System.Data.DataColumn("ImpN17ErogMusic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogMusic)

            dcImpN17ErogSocc = New System.Data.DataColumn("ImpN17ErogSocc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogSocc)

            dcImpN17ErogVenezia = New System.Data.DataColumn("ImpN17ErogVenezia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogVenezia)

            dcImpN17AltriOneri = New System.Data.DataColumn("ImpN17AltriOneri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17AltriOneri)

            dcImpN17c10 = New System.Data.DataColumn("ImpN17c10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c10)

            dcImpN17c11Tipo1 = New System.Data.DataColumn("ImpN17c11Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c11Tipo1)

            dcImpN17c11Tipo2 = New System.Data.DataColumn("ImpN17c11Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c11Tipo2)

            dcImpN17c11Tipo3 = New System.Data.DataColumn("ImpN17c11Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c11Tipo3)

            dcImpN17c12Tipo1 = New System.Data.DataColumn("ImpN17c12Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c12Tipo1)

            dcImpN17c12Tipo2 = New System.Data.DataColumn("ImpN17c12Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c12Tipo2)

            dcImpN17c12Tipo3 = New System.Data.DataColumn("ImpN17c12Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c12Tipo3)

            dcImpN17c13Tipo1 = New System.Data.DataColumn("ImpN17c13Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c13Tipo1)

            dcImpN17c13Tipo2 = New System.Data.DataColumn("ImpN17c13Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c13Tipo2)

            dcImpN17c13Tipo3 = New System.Data.DataColumn("ImpN17c13Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c13Tipo3)

            dcImpN17c14Tipo1 = New System.Data.DataColumn("ImpN17c14Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c14Tipo1)

            dcImpN17c14Tipo2 = New System.Data.DataColumn("ImpN17c14Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c14Tipo2)

            dcImpN17c14Tipo3 = New System.Data.DataColumn("ImpN17c14Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c14Tipo3)

            dcImpN17c16Tipo1 = New System.Data.DataColumn("ImpN17c16Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c16Tipo1)

            dcImpN17c16Tipo2 = New System.Data.DataColumn("ImpN17c16Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c16Tipo2)

            dcImpN17c16Tipo3 = New System.Data.DataColumn("ImpN17c16Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c16Tipo3)

            dcImpN17c17Tipo1 = New System.Data.DataColumn("ImpN17c17Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c17Tipo1)

            dcImpN17c17Tipo2 = New System.Data.DataColumn("ImpN17c17Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c17Tipo2)

            dcImpN17c17Tipo3 = New System.Data.DataColumn("ImpN17c17Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c17Tipo3)

            dcImpN17c24Tipo1 = New System.Data.DataColumn("ImpN17c24Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c24Tipo1)

            dcImpN17c24Tipo2 = New System.Data.DataColumn("ImpN17c24Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c24Tipo2)

            dcImpN17c24Tipo3 = New System.Data.DataColumn("ImpN17c24Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c24Tipo3)

            dcImpN20c2 = New System.Data.DataColumn("ImpN20c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN20c2)

            dcImpN17c2 = New System.Data.DataColumn("ImpN17c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c2)

            dcImpN17c3 = New System.Data.DataColumn("ImpN17c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c3)

            dcImpN17c25 = New System.Data.DataColumn("ImpN17c25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c25)

            dcImpN17c26 = New System.Data.DataColumn("ImpN17c26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c26)

            dcImpN17c22 = New System.Data.DataColumn("ImpN17c22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c22)

            dcImpN17c23 = New System.Data.DataColumn("ImpN17c23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c23)

            dcImpN17c4 = New System.Data.DataColumn("ImpN17c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c4)

            dcImpN17c5 = New System.Data.DataColumn("ImpN17c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c5)

            dcImpN17c6 = New System.Data.DataColumn("ImpN17c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c6)

            dcImpN17c7 = New System.Data.DataColumn("ImpN17c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c7)

            dcImpN17c8 = New System.Data.DataColumn("ImpN17c8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c8)

            dcImpN17Verde = New System.Data.DataColumn("ImpN17Verde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17Verde)

            dcImpN17VerdeCond = New System.Data.DataColumn("ImpN17VerdeCond", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17VerdeCond)

            dcImpN17c15Tipo1 = New System.Data.DataColumn("ImpN17c15Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c15Tipo1)

            dcImpN17c15Tipo2 = New System.Data.DataColumn("ImpN17c15Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c15Tipo2)

            dcImpN17c15Tipo3 = New System.Data.DataColumn("ImpN17c15Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c15Tipo3)

            dcImpN17c18Tipo1 = New System.Data.DataColumn("ImpN17c18Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c18Tipo1)

            dcImpN17c18Tipo2 = New System.Data.DataColumn("ImpN17c18Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c18Tipo2)

            dcImpN17c18Tipo3 = New System.Data.DataColumn("ImpN17c18Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c18Tipo3)

            dcImpN17c19Tipo1 = New System.Data.DataColumn("ImpN17c19Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c19Tipo1)

            dcImpN17c19Tipo2 = New System.Data.DataColumn("ImpN17c19Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c19Tipo2)

            dcImpN17c19Tipo3 = New System.Data.DataColumn("ImpN17c19Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c19Tipo3)

            dcImpN17c29 = New System.Data.DataColumn("ImpN17c29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c29)

            dcImpN17c30 = New System.Data.DataColumn("ImpN17c30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c30)

            dcImpN17c31 = New System.Data.DataColumn("ImpN17c31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c31)

            dcImpN17c32 = New System.Data.DataColumn("ImpN17c32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c32)

            dcImpN17c33 = New System.Data.DataColumn("ImpN17c33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c33)

            dcImpN17c34 = New System.Data.DataColumn("ImpN17c34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c34)

            dcImpN17c35 = New System.Data.DataColumn("ImpN17c35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c35)

            dcImpN17c36 = New System.Data.DataColumn("ImpN17c36", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c36)

            dcImpN17c20 = New System.Data.DataColumn("ImpN17c20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c20)

            dcImpN17c21 = New System.Data.DataColumn("ImpN17c21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c21)

            dcImpN17ErogONLUS = New System.Data.DataColumn("ImpN17ErogONLUS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogONLUS)

            dcImpN17ErogOV = New System.Data.DataColumn("ImpN17ErogOV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogOV)

            dcImpN17ErogCalam = New System.Data.DataColumn("ImpN17ErogCalam", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogCalam)

            dcImpN17c28 = New System.Data.DataColumn("ImpN17c28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c28)

            ' The Quota block repeats the Imp block exactly, in the same order and with the same
            ' suffixes: 76 columns in each. A Quota column therefore sits 76 positions after bridator
            ' Imp partner. For example, ImpN16Somme is column 92 and QuotaN16Somme is column 168,
            ' counting FLAG as column 0. Inserting, removing or reordering a column in only one of
            ' the two blocks breaks that pairing for every later column.
            dcQuotaN16Somme = New System.Data.DataColumn("QuotaN16Somme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN16Somme)

            dcQuotaN16Contr = New System.Data.DataColumn("QuotaN16Contr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN16Contr)

            dcQuotaN16Inden = New System.Data.DataColumn("QuotaN16Inden", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN16Inden)

            dcQuotaN16Enasarco = New System.Data.DataColumn("QuotaN16Enasarco", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN16Enasarco)

            dcQuotaN19c2 = New System.Data.DataColumn("QuotaN19c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN19c2)

            dcQuotaN16c1 = New System.Data.DataColumn("QuotaN16c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN16c1)

            dcQuotaN17MutuiAgr = New System.Data.DataColumn("QuotaN17MutuiAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17MutuiAgr)

            dcQuotaN17MutuiImm = New System.Data.DataColumn("QuotaN17MutuiImm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17MutuiImm)

            dcQuotaN17MutuiMan = New System.Data.DataColumn("QuotaN17MutuiMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17MutuiMan)

            dcQuotaN17ErogCalamStr = New System.Data.DataColumn("QuotaN17ErogCalamStr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogCalamStr)

            dcQuotaN17Spese = New System.Data.DataColumn("QuotaN17Spese", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17Spese)

            dcQuotaN17ErogStudio = New System.Data.DataColumn("QuotaN17ErogStudio", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogStudio)

            dcQuotaN17ErogSpett = New System.Data.DataColumn("QuotaN17ErogSpett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogSpett)

            dcQuotaN17ErogMusic = New System.Data.DataColumn("QuotaN17ErogMusic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogMusic)

            dcQuotaN17ErogSocc = New System.Data.DataColumn("QuotaN17ErogSocc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogSocc)

            dcQuotaN17ErogVenezia = New System.Data.DataColumn("QuotaN17ErogVenezia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogVenezia)

            dcQuotaN17AltriOneri = New System.Data.DataColumn("QuotaN17AltriOneri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17AltriOneri)

            dcQuotaN17c10 = New System.Data.DataColumn("QuotaN17c10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c10)

            dcQuotaN17c11Tipo1 = New System.Data.DataColumn("QuotaN17c11Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c11Tipo1)

            dcQuotaN17c11Tipo2 = New System.Data.DataColumn("QuotaN17c11Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c11Tipo2)

            dcQuotaN17c11Tipo3 = New System.Data.DataColumn("QuotaN17c11Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c11Tipo3)

            dcQuotaN17c12Tipo1 = New System.Data.DataColumn("QuotaN17c12Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c12Tipo1)

            dcQuotaN17c12Tipo2 = New System.Data.DataColumn("QuotaN17c12Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c12Tipo2)

            dcQuotaN17c12Tipo3 = New System.Data.DataColumn("QuotaN17c12Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c12Tipo3)

            dcQuotaN17c13Tipo1 = New System.Data.DataColumn("QuotaN17c13Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c13Tipo1)

            dcQuotaN17c13Tipo2 = New System.Data.DataColumn("QuotaN17c13Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c13Tipo2)

            dcQuotaN17c13Tipo3 = New System.Data.DataColumn("QuotaN17c13Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c13Tipo3)

            dcQuotaN17c14Tipo1 = New System.Data.DataColumn("QuotaN17c14Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c14Tipo1)

            dcQuotaN17c14Tipo2 = New System.Data.DataColumn("QuotaN17c14Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c14Tipo2)

            dcQuotaN17c14Tipo3 = New System.Data.DataColumn("QuotaN17c14Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c14Tipo3)

            dcQuotaN17c16Tipo1 = New System.Data.DataColumn("QuotaN17c16Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c16Tipo1)

            dcQuotaN17c16Tipo2 = New System.Data.DataColumn("QuotaN17c16Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c16Tipo2)

            dcQuotaN17c16Tipo3 = New System.Data.DataColumn("QuotaN17c16Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c16Tipo3)

            dcQuotaN17c17Tipo1 = New System.Data.DataColumn("QuotaN17c17Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c17Tipo1)

            dcQuotaN17c17Tipo2 = New System.Data.DataColumn("QuotaN17c17Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c17Tipo2)

            dcQuotaN17c17Tipo3 = New System.Data.DataColumn("QuotaN17c17Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c17Tipo3)

            dcQuotaN17c24Tipo1 = New System.Data.DataColumn("QuotaN17c24Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c24Tipo1)

            dcQuotaN17c24Tipo2 = New System.Data.DataColumn("QuotaN17c24Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c24Tipo2)

            dcQuotaN17c24Tipo3 = New System.Data.DataColumn("QuotaN17c24Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c24Tipo3)

            dcQuotaN20c2 = New System.Data.DataColumn("QuotaN20c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN20c2)

            dcQuotaN17c2 = New System.Data.DataColumn("QuotaN17c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c2)

            dcQuotaN17c3 = New System.Data.DataColumn("QuotaN17c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c3)

            dcQuotaN17c25 = New System.Data.DataColumn("QuotaN17c25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c25)

            dcQuotaN17c26 = New System.Data.DataColumn("QuotaN17c26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c26)

            dcQuotaN17c22 = New System.Data.DataColumn("QuotaN17c22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c22)

            dcQuotaN17c23 = New System.Data.DataColumn("QuotaN17c23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c23)

            dcQuotaN17c4 = New System.Data.DataColumn("QuotaN17c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c4)

            dcQuotaN17c5 = New System.Data.DataColumn("QuotaN17c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c5)

            dcQuotaN17c6 = New System.Data.DataColumn("QuotaN17c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c6)

            dcQuotaN17c7 = New System.Data.DataColumn("QuotaN17c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c7)

            dcQuotaN17c8 = New System.Data.DataColumn("QuotaN17c8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c8)

            dcQuotaN17Verde = New System.Data.DataColumn("QuotaN17Verde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17Verde)

            dcQuotaN17VerdeCond = New System.Data.DataColumn("QuotaN17VerdeCond", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17VerdeCond)

            dcQuotaN17c15Tipo1 = New System.Data.DataColumn("QuotaN17c15Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c15Tipo1)

            dcQuotaN17c15Tipo2 = New System.Data.DataColumn("QuotaN17c15Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c15Tipo2)

            dcQuotaN17c15Tipo3 = New System.Data.DataColumn("QuotaN17c15Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c15Tipo3)

            dcQuotaN17c18Tipo1 = New System.Data.DataColumn("QuotaN17c18Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c18Tipo1)

            dcQuotaN17c18Tipo2 = New System.Data.DataColumn("QuotaN17c18Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c18Tipo2)

            dcQuotaN17c18Tipo3 = New System.Data.DataColumn("QuotaN17c18Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c18Tipo3)

            dcQuotaN17c19Tipo1 = New System.Data.DataColumn("QuotaN17c19Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c19Tipo1)

            dcQuotaN17c19Tipo2 = New System.Data.DataColumn("QuotaN17c19Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c19Tipo2)

            dcQuotaN17c19Tipo3 = New System.Data.DataColumn("QuotaN17c19Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c19Tipo3)

            dcQuotaN17c29 = New System.Data.DataColumn("QuotaN17c29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c29)

            dcQuotaN17c30 = New System.Data.DataColumn("QuotaN17c30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c30)

            dcQuotaN17c31 = New System.Data.DataColumn("QuotaN17c31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c31)

            dcQuotaN17c32 = New System.Data.DataColumn("QuotaN17c32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c32)

            dcQuotaN17c33 = New System.Data.DataColumn("QuotaN17c33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c33)

            dcQuotaN17c34 = New System.Data.DataColumn("QuotaN17c34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c34)

            dcQuotaN17c35 = New System.Data.DataColumn("QuotaN17c35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c35)

            dcQuotaN17c36 = New System.Data.DataColumn("QuotaN17c36", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c36)

            dcQuotaN17c20 = New System.Data.DataColumn("QuotaN17c20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c20)

            dcQuotaN17c21 = New System.Data.DataColumn("QuotaN17c21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c21)

            dcQuotaN17ErogONLUS = New System.Data.DataColumn("QuotaN17ErogONLUS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogONLUS)

            dcQuotaN17ErogOV = New System.Data.DataColumn("QuotaN17ErogOV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogOV)

            dcQuotaN17ErogCalam = New System.Data.DataColumn("QuotaN17ErogCalam", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogCalam)

            dcQuotaN17c28 = New System.Data.DataColumn("QuotaN17c28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c28)

            ' Telefono is text of up to fourteen characters, so leading zeros and separators are
            ' kept. It is placed after both Imp/Quota blocks, so adding it did not shift their
            ' relative offsets.
            dcTelefono = New System.Data.DataColumn("Telefono", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTelefono.MaxLength = 14
            Columns.Add(dcTelefono)

            ' From here on, each Imp column is followed immediately by bridator Quota partner. The
            ' 76-position offset used by the earlier blocks does not apply to these later pairs
            ' (MutuiAgrNew, c38, c37, and then c40 to c42).
            dcImpN17MutuiAgrNew = New System.Data.DataColumn("ImpN17MutuiAgrNew", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17MutuiAgrNew)

            dcQuotaN17MutuiAgrNew = New System.Data.DataColumn("QuotaN17MutuiAgrNew", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17MutuiAgrNew)

            dcImpN17c38 = New System.Data.DataColumn("ImpN17c38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c38)

            dcQuotaN17c38 = New System.Data.DataColumn("QuotaN17c38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c38)

            dcImpN17c37 = New System.Data.DataColumn("ImpN17c37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c37)

            dcQuotaN17c37 = New System.Data.DataColumn("QuotaN17c37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c37)

            ' The NaturaCessione columns belong to the same nineteen slots by their suffix, but
            ' they are added here after Telefono rather than inside each slot's group.
            ' NaturaCessione_n is at position 250 + n, counting FLAG as 0; NaturaCessione_001 is
            ' at 251. Code that walks a slot by position must fetch this column separately from
            ' the four-column group.
            dcNaturaCessione_001 = New System.Data.DataColumn("NaturaCessione_001", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_001.MaxLength = 25
            Columns.Add(dcNaturaCessione_001)

            dcNaturaCessione_002 = New System.Data.DataColumn("NaturaCessione_002", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_002.MaxLength = 25
            Columns.Add(dcNaturaCessione_002)

            dcNaturaCessione_003 = New System.Data.DataColumn("NaturaCessione_003", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_003.MaxLength = 25
            Columns.Add(dcNaturaCessione_003)

            dcNaturaCessione_004 = New System.Data.DataColumn("NaturaCessione_004", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_004.MaxLength = 25
            Columns.Add(dcNaturaCessione_004)

            dcNaturaCessione_005 = New System.Data.DataColumn("NaturaCessione_005", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_005.MaxLength = 25
            Columns.Add(dcNaturaCessione_005)

            dcNaturaCessione_006 = New System.Data.DataColumn("NaturaCessione_006", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_006.MaxLength = 25
            Columns.Add(dcNaturaCessione_006)

            dcNaturaCessione_007 = New System.Data.DataColumn("NaturaCessione_007", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_007.MaxLength = 25
            Columns.Add(dcNaturaCessione_007)

            dcNaturaCessione_008 = New System.Data.DataColumn("NaturaCessione_008", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_008.MaxLength = 25
            Columns.Add(dcNaturaCessione_008)

            dcNaturaCessione_009 = New System.Data.DataColumn("NaturaCessione_009", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_009.MaxLength = 25
            Columns.Add(dcNaturaCessione_009)

            dcNaturaCessione_010 = New System.Data.DataColumn("NaturaCessione_010", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_010.MaxLength = 25
            Columns.Add(dcNaturaCessione_010)

            dcNaturaCessione_011 = New System.Data.DataColumn("NaturaCessione_011", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_011.MaxLength = 25
            Columns.Add(dcNaturaCessione_011)

            dcNaturaCessione_012 = New System.Data.DataColumn("NaturaCessione_012", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_012.MaxLength = 25
            Columns.Add(dcNaturaCessione_012)

            dcNaturaCessione_013 = New System.Data.DataColumn("NaturaCessione_013", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_013.MaxLength = 25
            Columns.Add(dcNaturaCessione_013)

            dcNaturaCessione_014 = New System.Data.DataColumn("NaturaCessione_014", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_014.MaxLength = 25
            Columns.Add(dcNaturaCessione_014)

            dcNaturaCessione_015 = New System.Data.DataColumn("NaturaCessione_015", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_015.MaxLength = 25
            Columns.Add(dcNaturaCessione_015)

            dcNaturaCessione_016 = New System.Data.DataColumn("NaturaCessione_016", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_016.MaxLength = 25
            Columns.Add(dcNaturaCessione_016)

            dcNaturaCessione_017 = New System.Data.DataColumn("NaturaCessione_017", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_017.MaxLength = 25
            Columns.Add(dcNaturaCessione_017)

            dcNaturaCessione_018 = New System.Data.DataColumn("NaturaCessione_018", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_018.MaxLength = 25
            Columns.Add(dcNaturaCessione_018)

            dcNaturaCessione_019 = New System.Data.DataColumn("NaturaCessione_019", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_019.MaxLength = 25
            Columns.Add(dcNaturaCessione_019)

            ' Columns c40 to c42 come in adjacent Imp/Quota pairs after the NaturaCessione block.
            ' They occupy positions 270 to 275, counting FLAG as 0.
            dcImpN17c40 = New System.Data.DataColumn("ImpN17c40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c40)

            dcQuotaN17c40 = New System.Data.DataColumn("QuotaN17c40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c40)

            dcImpN17c41 = New System.Data.DataColumn("ImpN17c41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c41)

            dcQuotaN17c41 = New System.Data.DataColumn("QuotaN17c41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c41)

            dcImpN17c42 = New System.Data.DataColumn("ImpN17c42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c42)

            dcQuotaN17c42 = New System.Data.DataColumn("QuotaN17c42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c42)

            ' Sys_Identity is filled by the table for every new row: with seed 1 and step 1 the
            ' rows added get 1, 2, 3 and so on within this table instance. AllowDBNull False makes
            ' the value mandatory, and AutoIncrement is what supplies it. The column is not part
            ' of the unique constraint, and AutoIncrement does not make a column unique. If rows
            ' are given explicit identity values, duplicates are not rejected by this table.
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            ' The step of 1 together with the seed of 1 means the identity values for new rows
            ' have no gaps unless rows are added with explicit values.
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            ' Sys_ProcessId has no default and no AutoIncrement, yet it is part of the primary
            ' key. The value for each row comes from whoever adds the row, and it decides which
            ' rows count as duplicates of each other.
            dcSys_ProcessId = New System.Data.DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcSys_ProcessId)

            ' Sys_UserNumber is the last of the five key columns. Like Sys_ProcessId, it must be
            ' set by the caller and not left to this table.
            dcSys_UserNumber = New System.Data.DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcSys_UserNumber)

            ' The five columns listed here form one UniqueConstraint, and the final True argument
            ' makes it the table's primary key. The key is therefore ChiavePadre, ChiaveCustom and
            ' ChiaveMov together with Sys_ProcessId and Sys_UserNumber. The same
            ' ChiavePadre/ChiaveCustom/ChiaveMov triple may appear once for each distinct
            ' process/user pair. A second row repeating all five values is rejected with a
            ' ConstraintException while constraints are enforced. This statement has to stay after
            ' every Columns.Add for those five columns, because a constraint whose columns do not
            ' yet belong to this table throws when added. Running InitClass a second time on the
            ' same table throws as well, both on the duplicate column names and on the constraint
            ' name Uqc750_185.
            Constraints.Add(New System.Data.UniqueConstraint("Uqc750_185", New System.Data.DataColumn() {Me.dcChiavePadre, _
                        Me.dcChiaveCustom, _
                        Me.dcChiaveMov, _
                        Me.dcSys_ProcessId, _
                        Me.dcSys_UserNumber}, True))
        End Sub 'InitClass

    End Class

End Class
