' Defines part of the typed data set dsTraBIL_Periodo: two tables, _BIL_001 and _BIL_004, each
' with a typed row class. Each table's InitClass creates its DataColumn objects in a fixed order,
' stores them in fields and adds a unique constraint. The ...Column getters return those fields,
' and every row property reaches its cell through them, so a table must be initialised before any
' of its rows is read or written. Row getters and setters pass the raw cell and the column name to
' DataRowBase helpers for conversion. GetBIL_004Rows reaches a _BIL_001 row's _BIL_004 children
' through the relation named "BIL_001BIL_004".
Option Explicit On
Option Strict Off

Imports System
Imports System.Data
Imports System.Collections
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Security.Permissions


Partial Public Class dsTraBIL_Periodo
	Inherits DataSetBase
	
	Partial Public Class _BIL_001DataTable
		Inherits DataTableBase
		Implements IEnumerable
		
		''' <summary>
		''' Builds the column set in a fixed order, so each column's ordinal is the position of
		''' bridator Columns.Add call. Code or XML that reads cells by index depends on this
		''' sequence, so new columns belong at the end. Run this only once per table instance: a
		''' second run throws DuplicateNameException at the first Columns.Add, because "FLAG"
		''' already exists.
		''' </summary>
		Private Sub InitClass()
			' FLAG becomes ordinal 0, and each later Add takes the next ordinal in turn. MaxLength
			' on a String column is enforced by the DataColumn itself, so writing "AB" into this
			' one-character column is rejected. The Decimal, Short, Integer and Long columns below
			' carry no length limit. No column here sets DefaultValue, so a new row starts with
			' DBNull in every column except the auto-incremented Sys_Identity.
			Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
			' The limit of 1 applies to any writer of this cell: typed properties, the raw indexer
			' and loaded data are all held to the same width.
			Me.dcFLAG.MaxLength = 1
			Me.Columns.Add(Me.dcFLAG)
			' DatVar allows 6 characters and OraVar 4. That is fewer than the later pairs
			' DatVarOmn/OraVarOmn, DatVarAmm/OraVarAmm and Var_Data/Var_Ora, which allow 8 and 6.
			' An 8-character value that fits DatVarOmn is rejected here, so code that copies
			' between these pairs must respect the narrower width.
			Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
			Me.dcDatVar.MaxLength = 6
			Me.Columns.Add(Me.dcDatVar)
			Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
			Me.dcOraVar.MaxLength = 4
			Me.Columns.Add(Me.dcOraVar)
			' FlagEdit repeats FLAG's one-character width. FLAG, DatVar, OraVar and FlagEdit open
			' _BIL_004's InitClass as well, with the same names, types, widths and ordinals 0 to
			' 3. Code that treats these four columns generically therefore works on both tables.
			Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
			Me.dcFlagEdit.MaxLength = 1
			Me.Columns.Add(Me.dcFlagEdit)
			' KeyDic takes ordinal 4 and is limited to 4 characters. "A123" fits, while "A1234" is
			' rejected by the width check before any uniqueness test can apply. The ChiavePadre
			' column of _BIL_004 has the same 4-character width.
			Me.dcKeyDic = New DataColumn("KeyDic", GetType(String), Nothing, MappingType.Element)
			Me.dcKeyDic.MaxLength = 4
			' ExtendedProperties is a plain key/value collection that DataColumn and DataTable
			' never read, so this "PK" entry creates no constraint, index or lookup by itself;
			' only code that inspects the collection sees it. Adding the same key twice to one
			' column's collection throws ArgumentException, because duplicate keys are refused.
			Me.dcKeyDic.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcKeyDic)
			' KeyRagSoc allows 40 characters and is marked "PK" like KeyDic. It stays outside the
			' unique constraint, so rows in this table may repeat its value freely.
			Me.dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(String), Nothing, MappingType.Element)
			Me.dcKeyRagSoc.MaxLength = 40
			Me.dcKeyRagSoc.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcKeyRagSoc)
			' KeyCodFis allows 17 characters, while CodFis a few lines below allows 16. A value
			' taken from KeyCodFis can therefore be one character too long for CodFis.
			Me.dcKeyCodFis = New DataColumn("KeyCodFis", GetType(String), Nothing, MappingType.Element)
			Me.dcKeyCodFis.MaxLength = 17
			Me.dcKeyCodFis.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcKeyCodFis)
			' TipoSoc is the first numeric column and the first Short to carry the "PK" marker, so
			' the marker is not limited to String columns. As an Int16 column it holds -32768 to
			' 32767, and a value outside that range cannot be stored in the cell.
			Me.dcTipoSoc = New DataColumn("TipoSoc", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoSoc.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoSoc)
			' ParIva is held as an 11-character String rather than a number. Leading zeros are
			' kept as written, and no numeric range or arithmetic applies at the column.
			Me.dcParIva = New DataColumn("ParIva", GetType(String), Nothing, MappingType.Element)
			Me.dcParIva.MaxLength = 11
			Me.Columns.Add(Me.dcParIva)
			' CodFis allows 16 characters. Every column whose name starts with CodFis later in
			' this method uses the same width, and so does ProfCF.
			Me.dcCodFis = New DataColumn("CodFis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFis.MaxLength = 16
			Me.Columns.Add(Me.dcCodFis)
			' SubIns is a one-character flag. With no DefaultValue, a new row leaves it DBNull
			' until something writes it, and what that DBNull becomes on read is decided by the
			' row helper, not by the column.
			Me.dcSubIns = New DataColumn("SubIns", GetType(String), Nothing, MappingType.Element)
			Me.dcSubIns.MaxLength = 1
			Me.Columns.Add(Me.dcSubIns)
			' Denom1 and the following Filler01 both allow 60 characters.
			Me.dcDenom1 = New DataColumn("Denom1", GetType(String), Nothing, MappingType.Element)
			Me.dcDenom1.MaxLength = 60
			Me.Columns.Add(Me.dcDenom1)
			' Filler01 is the only filler 60 characters wide. Every later String filler allows 12,
			' so a value that fits here may not fit any other filler.
			Me.dcFiller01 = New DataColumn("Filler01", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller01.MaxLength = 60
			Me.Columns.Add(Me.dcFiller01)
			' ReddIrap opens a run of five Short columns marked "PK": ReddIrap, TipoDich,
			' TipoDichIrap, TipoDichCNM and TipoDichSemp770.
			Me.dcReddIrap = New DataColumn("ReddIrap", GetType(Short), Nothing, MappingType.Element)
			Me.dcReddIrap.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcReddIrap)
			' The column itself accepts any Int16. Only the TipoDich row property restricts writes
			' to 0 to 5, so values that arrive through the indexer, a fill or a merge skip that
			' check and are stored as long as they fit Int16.
			Me.dcTipoDich = New DataColumn("TipoDich", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoDich.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoDich)
			' TipoDichIrap has the same type and marker as TipoDich, but its row property writes
			' any Short with no range check.
			Me.dcTipoDichIrap = New DataColumn("TipoDichIrap", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoDichIrap.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoDichIrap)
			' TipoDichCNM and the PrgTipoDichCNM column added further down are separate Short
			' cells. Nothing in this class keeps the two consistent.
			Me.dcTipoDichCNM = New DataColumn("TipoDichCNM", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoDichCNM.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoDichCNM)
			' Two columns end in 770: TipoDichSemp770, a Short, and CorrIntParz770, a
			' one-character String. Both are marked "PK".
			Me.dcTipoDichSemp770 = New DataColumn("TipoDichSemp770", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoDichSemp770.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoDichSemp770)
			' CorrIntParz770 is a one-character String marked "PK". It is compared as text, so "1"
			' and " 1" are different values to any code that tests it.
			Me.dcCorrIntParz770 = New DataColumn("CorrIntParz770", GetType(String), Nothing, MappingType.Element)
			Me.dcCorrIntParz770.MaxLength = 1
			Me.dcCorrIntParz770.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcCorrIntParz770)
			' ImpDal and ImpAl are 8-character Strings, not numbers. Sorting or comparing them in
			' a DataView or a Select expression is textual, so "9" orders after "10" unless the
			' values are padded to the same length.
			Me.dcImpDal = New DataColumn("ImpDal", GetType(String), Nothing, MappingType.Element)
			Me.dcImpDal.MaxLength = 8
			Me.dcImpDal.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcImpDal)
			' ImpAl has the same width and marker as ImpDal. The column keeps no ordering rule
			' between the two values.
			Me.dcImpAl = New DataColumn("ImpAl", GetType(String), Nothing, MappingType.Element)
			Me.dcImpAl.MaxLength = 8
			Me.dcImpAl.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcImpAl)
			' Simulazione is a one-character column marked "PK". _BIL_004 has a column with the
			' same name, width and marker.
			Me.dcSimulazione = New DataColumn("Simulazione", GetType(String), Nothing, MappingType.Element)
			Me.dcSimulazione.MaxLength = 1
			Me.dcSimulazione.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcSimulazione)
			' The three Prg... columns are Shorts marked "PK". They are added in the order CNM,
			' Irap, Red, which is not the TipoDich order above (Irap, CNM, Semp770), so
			' ordinal-based code cannot reuse one order for the other.
			Me.dcPrgTipoDichCNM = New DataColumn("PrgTipoDichCNM", GetType(Short), Nothing, MappingType.Element)
			Me.dcPrgTipoDichCNM.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcPrgTipoDichCNM)
			' PrgTipoDichIrap is the middle Prg... column, with the same Short type and "PK"
			' marker as its neighbours.
			Me.dcPrgTipoDichIrap = New DataColumn("PrgTipoDichIrap", GetType(Short), Nothing, MappingType.Element)
			Me.dcPrgTipoDichIrap.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcPrgTipoDichIrap)
			' PrgTipoDichRed is the last column of the Prg... run.
			Me.dcPrgTipoDichRed = New DataColumn("PrgTipoDichRed", GetType(Short), Nothing, MappingType.Element)
			Me.dcPrgTipoDichRed.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcPrgTipoDichRed)
			' DatVarOmn allows 8 characters and OraVarOmn 6, two more each than DatVar and OraVar
			' at ordinals 1 and 2.
			Me.dcDatVarOmn = New DataColumn("DatVarOmn", GetType(String), Nothing, MappingType.Element)
			Me.dcDatVarOmn.MaxLength = 8
			Me.Columns.Add(Me.dcDatVarOmn)
			Me.dcOraVarOmn = New DataColumn("OraVarOmn", GetType(String), Nothing, MappingType.Element)
			Me.dcOraVarOmn.MaxLength = 6
			Me.Columns.Add(Me.dcOraVarOmn)
			' CodAnag is the last column that carries the "PK" marker; no column added after it
			' has one. Counting all of them, 17 columns of this table are marked.
			Me.dcCodAnag = New DataColumn("CodAnag", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnag.MaxLength = 12
			Me.dcCodAnag.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcCodAnag)
			' NoGestAnag is a one-character flag placed right after CodAnag. Nothing in this
			' method ties the two columns together.
			Me.dcNoGestAnag = New DataColumn("NoGestAnag", GetType(String), Nothing, MappingType.Element)
			Me.dcNoGestAnag.MaxLength = 1
			Me.Columns.Add(Me.dcNoGestAnag)
			' CodComLeg, ComLeg, ProLeg, IndLeg and CapLeg use widths 4, 28, 2, 40 and 5. The
			' 4/28/2/5 widths recur in every later CodCom.../Com.../Pr.../Cap... column, but the
			' IndRes... columns allow 30, not 40. An address that fits IndLeg can therefore be too
			' long for them.
			Me.dcCodComLeg = New DataColumn("CodComLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComLeg.MaxLength = 4
			Me.Columns.Add(Me.dcCodComLeg)
			Me.dcComLeg = New DataColumn("ComLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcComLeg.MaxLength = 28
			Me.Columns.Add(Me.dcComLeg)
			Me.dcProLeg = New DataColumn("ProLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcProLeg.MaxLength = 2
			Me.Columns.Add(Me.dcProLeg)
			' IndLeg allows 40 characters, the widest of the address-line columns; IndRes... and
			' ProfIndFis stop at 30.
			Me.dcIndLeg = New DataColumn("IndLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcIndLeg.MaxLength = 40
			Me.Columns.Add(Me.dcIndLeg)
			Me.dcCapLeg = New DataColumn("CapLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcCapLeg.MaxLength = 5
			Me.Columns.Add(Me.dcCapLeg)
			' PreTel (4) and NumTel (8) split a number across two cells, while Telefono, added
			' much later, holds 12 characters in one. Since 4 + 8 = 12, PreTel and NumTel joined
			' together exactly fill Telefono's width. No code here fills one form from the other.
			Me.dcPreTel = New DataColumn("PreTel", GetType(String), Nothing, MappingType.Element)
			Me.dcPreTel.MaxLength = 4
			Me.Columns.Add(Me.dcPreTel)
			Me.dcNumTel = New DataColumn("NumTel", GetType(String), Nothing, MappingType.Element)
			Me.dcNumTel.MaxLength = 8
			Me.Columns.Add(Me.dcNumTel)
			' CodPro1 (2), DesPro1 (20) and NumRea1 (7) form a numbered group. CodPro2, DesPro2
			' and NumRea2 repeat it later with identical widths.
			Me.dcCodPro1 = New DataColumn("CodPro1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodPro1.MaxLength = 2
			Me.Columns.Add(Me.dcCodPro1)
			Me.dcDesPro1 = New DataColumn("DesPro1", GetType(String), Nothing, MappingType.Element)
			Me.dcDesPro1.MaxLength = 20
			Me.Columns.Add(Me.dcDesPro1)
			' NumRea1 is a 7-character String. Digits stored here are text, so leading zeros are
			' kept and no numeric range applies.
			Me.dcNumRea1 = New DataColumn("NumRea1", GetType(String), Nothing, MappingType.Element)
			Me.dcNumRea1.MaxLength = 7
			Me.Columns.Add(Me.dcNumRea1)
			' CapSocEuro is a Decimal column, so it has no MaxLength and stores exact decimal
			' values without binary rounding. The row reads it through GetFieldDec.
			Me.dcCapSocEuro = New DataColumn("CapSocEuro", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcCapSocEuro)
			' NumAzioni is also Decimal rather than an integer type, so fractional values are
			' accepted by the column.
			Me.dcNumAzioni = New DataColumn("NumAzioni", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcNumAzioni)
			' SotCapitale sits between Decimal columns but is an 8-character String.
			' Numeric-looking text placed here is neither converted nor range-checked by the
			' column.
			Me.dcSotCapitale = New DataColumn("SotCapitale", GetType(String), Nothing, MappingType.Element)
			Me.dcSotCapitale.MaxLength = 8
			Me.Columns.Add(Me.dcSotCapitale)
			' CapVersEuro is the third Decimal column, after CapSocEuro and NumAzioni. For each of
			' the three, the row exposes a read/write property and a read-only overload that takes
			' a Boolean.
			Me.dcCapVersEuro = New DataColumn("CapVersEuro", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcCapVersEuro)
			' ComCamCom allows 32 characters, not the 28 used by ComLeg and the other Com...
			' columns.
			Me.dcComCamCom = New DataColumn("ComCamCom", GetType(String), Nothing, MappingType.Element)
			Me.dcComCamCom.MaxLength = 32
			Me.Columns.Add(Me.dcComCamCom)
			' NomeTrib allows 28 characters, the width shared by the Com... name columns.
			Me.dcNomeTrib = New DataColumn("NomeTrib", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeTrib.MaxLength = 28
			Me.Columns.Add(Me.dcNomeTrib)
			' QuotaBorsa is another one-character flag. The column only limits width, so any
			' single character is accepted.
			Me.dcQuotaBorsa = New DataColumn("QuotaBorsa", GetType(String), Nothing, MappingType.Element)
			Me.dcQuotaBorsa.MaxLength = 1
			Me.Columns.Add(Me.dcQuotaBorsa)
			' AlboCooperativo allows 10 characters, the same as NumeroAlbo further down.
			Me.dcAlboCooperativo = New DataColumn("AlboCooperativo", GetType(String), Nothing, MappingType.Element)
			Me.dcAlboCooperativo.MaxLength = 10
			Me.Columns.Add(Me.dcAlboCooperativo)
			' SocDir allows 40 characters, the width also used by KeyRagSoc, IndLeg and Estero.
			Me.dcSocDir = New DataColumn("SocDir", GetType(String), Nothing, MappingType.Element)
			Me.dcSocDir.MaxLength = 40
			Me.Columns.Add(Me.dcSocDir)
			' CodiceAtti (6) and DescrAtt (60) are stored side by side. No lookup or check links
			' the code to the description.
			Me.dcCodiceAtti = New DataColumn("CodiceAtti", GetType(String), Nothing, MappingType.Element)
			Me.dcCodiceAtti.MaxLength = 6
			Me.Columns.Add(Me.dcCodiceAtti)
			Me.dcDescrAtt = New DataColumn("DescrAtt", GetType(String), Nothing, MappingType.Element)
			Me.dcDescrAtt.MaxLength = 60
			Me.Columns.Add(Me.dcDescrAtt)
			' DenomCapo allows 60 characters, like Denom1.
			Me.dcDenomCapo = New DataColumn("DenomCapo", GetType(String), Nothing, MappingType.Element)
			Me.dcDenomCapo.MaxLength = 60
			Me.Columns.Add(Me.dcDenomCapo)
			' CodEst allows 3 characters and Estero 40. They are independent cells, so one can be
			' filled while the other stays DBNull.
			Me.dcCodEst = New DataColumn("CodEst", GetType(String), Nothing, MappingType.Element)
			Me.dcCodEst.MaxLength = 3
			Me.Columns.Add(Me.dcCodEst)
			Me.dcEstero = New DataColumn("Estero", GetType(String), Nothing, MappingType.Element)
			Me.dcEstero.MaxLength = 40
			Me.Columns.Add(Me.dcEstero)
			' IndicazioneXBRL is stored as a Short, so its values are integers in the Int16 range,
			' not text.
			Me.dcIndicazioneXBRL = New DataColumn("IndicazioneXBRL", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcIndicazioneXBRL)
			' SocLiquida and SocUnico are one-character flags added back to back.
			Me.dcSocLiquida = New DataColumn("SocLiquida", GetType(String), Nothing, MappingType.Element)
			Me.dcSocLiquida.MaxLength = 1
			Me.Columns.Add(Me.dcSocLiquida)
			Me.dcSocUnico = New DataColumn("SocUnico", GetType(String), Nothing, MappingType.Element)
			Me.dcSocUnico.MaxLength = 1
			Me.Columns.Add(Me.dcSocUnico)
			' Filler02 to Filler12 are String columns of 12 characters. Filler13 and Filler14
			' are Short. Reusing one of them means keeping bridator type and width, or changing it
			' here.
			Me.dcFiller02 = New DataColumn("Filler02", GetType(String), Nothing, MappingType.Element)
			' A 12-character limit means a 13-character value is rejected, even though the filler
			' has no other rule.
			Me.dcFiller02.MaxLength = 12
			Me.Columns.Add(Me.dcFiller02)
			Me.dcFiller03 = New DataColumn("Filler03", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller03.MaxLength = 12
			Me.Columns.Add(Me.dcFiller03)
			Me.dcFiller04 = New DataColumn("Filler04", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller04.MaxLength = 12
			Me.Columns.Add(Me.dcFiller04)
			Me.dcFiller05 = New DataColumn("Filler05", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller05.MaxLength = 12
			Me.Columns.Add(Me.dcFiller05)
			Me.dcFiller06 = New DataColumn("Filler06", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller06.MaxLength = 12
			Me.Columns.Add(Me.dcFiller06)
			Me.dcFiller07 = New DataColumn("Filler07", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller07.MaxLength = 12
			Me.Columns.Add(Me.dcFiller07)
			Me.dcFiller08 = New DataColumn("Filler08", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller08.MaxLength = 12
			Me.Columns.Add(Me.dcFiller08)
			Me.dcFiller09 = New DataColumn("Filler09", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller09.MaxLength = 12
			Me.Columns.Add(Me.dcFiller09)
			Me.dcFiller10 = New DataColumn("Filler10", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller10.MaxLength = 12
			Me.Columns.Add(Me.dcFiller10)
			Me.dcFiller11 = New DataColumn("Filler11", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller11.MaxLength = 12
			Me.Columns.Add(Me.dcFiller11)
			Me.dcFiller12 = New DataColumn("Filler12", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller12.MaxLength = 12
			Me.Columns.Add(Me.dcFiller12)
			Me.dcFiller13 = New DataColumn("Filler13", GetType(Short), Nothing, MappingType.Element)
			' Filler13 is added without a MaxLength line because length limits apply only to
			' String columns.
			Me.Columns.Add(Me.dcFiller13)
			Me.dcFiller14 = New DataColumn("Filler14", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcFiller14)
			' EMail allows 50 characters. Every later column whose name starts with EMail, and
			' ProfEMail, uses the same width.
			Me.dcEMail = New DataColumn("EMail", GetType(String), Nothing, MappingType.Element)
			Me.dcEMail.MaxLength = 50
			Me.Columns.Add(Me.dcEMail)
			' NonInviareMail is a one-character flag stored next to EMail. The column does not
			' relate the two values.
			Me.dcNonInviareMail = New DataColumn("NonInviareMail", GetType(String), Nothing, MappingType.Element)
			Me.dcNonInviareMail.MaxLength = 1
			Me.Columns.Add(Me.dcNonInviareMail)
			' TipoAmm is a Short placed ahead of the Amm name columns. No code here limits it to
			' particular values.
			Me.dcTipoAmm = New DataColumn("TipoAmm", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcTipoAmm)
			' DatVarAmm (8) and OraVarAmm (6) use the wider widths, unlike DatVar and OraVar at
			' the start of the table.
			Me.dcDatVarAmm = New DataColumn("DatVarAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcDatVarAmm.MaxLength = 8
			Me.Columns.Add(Me.dcDatVarAmm)
			Me.dcOraVarAmm = New DataColumn("OraVarAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcOraVarAmm.MaxLength = 6
			Me.Columns.Add(Me.dcOraVarAmm)
			' CognAmm and NomeAmm allow 20 characters each, and CodAnaAmm allows 12. Every
			' Cogn.../Nome.../CodAna... trio in this method repeats the 20/20/12 layout, in some
			' cases with a signature column placed between the Nome and CodAna columns.
			Me.dcCognAmm = New DataColumn("CognAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmm.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmm)
			Me.dcNomeAmm = New DataColumn("NomeAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmm.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmm)
			Me.dcCodAnaAmm = New DataColumn("CodAnaAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmm.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmm)
			' The Liq trio keeps the 20/20/12 widths and has no FirmaDocPDF column of its own.
			Me.dcCognLiq = New DataColumn("CognLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCognLiq.MaxLength = 20
			Me.Columns.Add(Me.dcCognLiq)
			Me.dcNomeLiq = New DataColumn("NomeLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeLiq.MaxLength = 20
			Me.Columns.Add(Me.dcNomeLiq)
			Me.dcCodAnaLiq = New DataColumn("CodAnaLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaLiq.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaLiq)
			' For Pres, the flag FirmaDocPDFPres sits between NomePres and CodAnaPres. The Pres
			' group therefore spans four consecutive ordinals instead of three.
			Me.dcCognPres = New DataColumn("CognPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPres.MaxLength = 20
			Me.Columns.Add(Me.dcCognPres)
			Me.dcNomePres = New DataColumn("NomePres", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePres.MaxLength = 20
			Me.Columns.Add(Me.dcNomePres)
			Me.dcFirmaDocPDFPres = New DataColumn("FirmaDocPDFPres", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDFPres.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDFPres)
			Me.dcCodAnaPres = New DataColumn("CodAnaPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaPres.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaPres)
			' AmmiDel follows the Pres layout, with FirmaDocPDFAmmiDel placed before
			' CodAnaAmmiDel.
			Me.dcCognAmmiDel = New DataColumn("CognAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiDel.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiDel)
			Me.dcNomeAmmiDel = New DataColumn("NomeAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiDel.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiDel)
			Me.dcFirmaDocPDFAmmiDel = New DataColumn("FirmaDocPDFAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDFAmmiDel.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDFAmmiDel)
			Me.dcCodAnaAmmiDel = New DataColumn("CodAnaAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiDel.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiDel)
			' AmmiDis has name and code columns but no FirmaDocPDF column.
			Me.dcCognAmmiDis = New DataColumn("CognAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiDis.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiDis)
			Me.dcNomeAmmiDis = New DataColumn("NomeAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiDis.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiDis)
			Me.dcCodAnaAmmiDis = New DataColumn("CodAnaAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiDis.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiDis)
			' The five AmmiCon slots are added one after another with four columns each, so
			' together they span 20 ordinals, and slot n starts four ordinals after slot n-1.
			Me.dcCognAmmiCon1 = New DataColumn("CognAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon1.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon1)
			Me.dcNomeAmmiCon1 = New DataColumn("NomeAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon1.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon1)
			Me.dcFirmaDocPDF01 = New DataColumn("FirmaDocPDF01", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF01.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF01)
			Me.dcCodAnaAmmiCon1 = New DataColumn("CodAnaAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon1.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon1)
			Me.dcCognAmmiCon2 = New DataColumn("CognAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon2.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon2)
			Me.dcNomeAmmiCon2 = New DataColumn("NomeAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon2.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon2)
			Me.dcFirmaDocPDF02 = New DataColumn("FirmaDocPDF02", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF02.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF02)
			Me.dcCodAnaAmmiCon2 = New DataColumn("CodAnaAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon2.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon2)
			Me.dcCognAmmiCon3 = New DataColumn("CognAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon3.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon3)
			Me.dcNomeAmmiCon3 = New DataColumn("NomeAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon3.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon3)
			Me.dcFirmaDocPDF03 = New DataColumn("FirmaDocPDF03", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF03.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF03)
			Me.dcCodAnaAmmiCon3 = New DataColumn("CodAnaAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon3.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon3)
			Me.dcCognAmmiCon4 = New DataColumn("CognAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon4.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon4)
			Me.dcNomeAmmiCon4 = New DataColumn("NomeAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon4.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon4)
			Me.dcFirmaDocPDF04 = New DataColumn("FirmaDocPDF04", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF04.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF04)
			Me.dcCodAnaAmmiCon4 = New DataColumn("CodAnaAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon4.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon4)
			Me.dcCognAmmiCon5 = New DataColumn("CognAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon5.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon5)
			Me.dcNomeAmmiCon5 = New DataColumn("NomeAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon5.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon5)
			Me.dcFirmaDocPDF05 = New DataColumn("FirmaDocPDF05", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF05.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF05)
			Me.dcCodAnaAmmiCon5 = New DataColumn("CodAnaAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon5.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon5)
			' PresDual, Coll, PresComi and PresCons each add a 20/20/12 trio with no signature
			' column.
			Me.dcCognPresDual = New DataColumn("CognPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresDual.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresDual)
			Me.dcNomePresDual = New DataColumn("NomePresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresDual.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresDual)
			Me.dcCodAnaPresDual = New DataColumn("CodAnaPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaPresDual.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaPresDual)
			' The Coll trio is independent of every other role. Writing it never touches the Pres
			' or Amm columns.
			Me.dcCognColl = New DataColumn("CognColl", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColl.MaxLength = 20
			Me.Columns.Add(Me.dcCognColl)
			Me.dcNomeColl = New DataColumn("NomeColl", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColl.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColl)
			Me.dcCodAnaColl = New DataColumn("CodAnaColl", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColl.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColl)
			' The PresComi trio has the same widths as the other role trios.
			Me.dcCognPresComi = New DataColumn("CognPresComi", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresComi.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresComi)
			Me.dcNomePresComi = New DataColumn("NomePresComi", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresComi.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresComi)
			Me.dcCodAnaPresComi = New DataColumn("CodAnaPresComi", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaPresComi.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaPresComi)
			' The PresCons trio closes the run of role trios before the Reviso group.
			Me.dcCognPresCons = New DataColumn("CognPresCons", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresCons.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresCons)
			Me.dcNomePresCons = New DataColumn("NomePresCons", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresCons.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresCons)
			Me.dcCodAnaPresCons = New DataColumn("CodAnaPresCons", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaPresCons.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaPresCons)
			' The Reviso group puts Cognome/Nome at the end of the name instead of the start,
			' but uses the same 20-character width. CodAnaRev, not CodAnaReviso, holds bridator
			' 12-character code.
			Me.dcRevisoCognome = New DataColumn("RevisoCognome", GetType(String), Nothing, MappingType.Element)
			' RevisoCognome keeps the 20-character width of the other Cogn... columns.
			Me.dcRevisoCognome.MaxLength = 20
			Me.Columns.Add(Me.dcRevisoCognome)
			Me.dcRevisoNome = New DataColumn("RevisoNome", GetType(String), Nothing, MappingType.Element)
			Me.dcRevisoNome.MaxLength = 20
			Me.Columns.Add(Me.dcRevisoNome)
			Me.dcCodAnaRev = New DataColumn("CodAnaRev", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaRev.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaRev)
			' The Segre pair has SegreCognome and SegreNome columns but no code column.
			Me.dcSegreCognome = New DataColumn("SegreCognome", GetType(String), Nothing, MappingType.Element)
			Me.dcSegreCognome.MaxLength = 20
			Me.Columns.Add(Me.dcSegreCognome)
			Me.dcSegreNome = New DataColumn("SegreNome", GetType(String), Nothing, MappingType.Element)
			Me.dcSegreNome.MaxLength = 20
			Me.Columns.Add(Me.dcSegreNome)
			' Modalita is a Short. The column holds any Int16, and nothing here narrows it.
			Me.dcModalita = New DataColumn("Modalita", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcModalita)
			' CodUfficio (3), SubCodUfficio (1) and DesUfficio (60) are independent cells. Nothing
			' here derives the description from the code.
			Me.dcCodUfficio = New DataColumn("CodUfficio", GetType(String), Nothing, MappingType.Element)
			Me.dcCodUfficio.MaxLength = 3
			Me.Columns.Add(Me.dcCodUfficio)
			Me.dcSubCodUfficio = New DataColumn("SubCodUfficio", GetType(String), Nothing, MappingType.Element)
			Me.dcSubCodUfficio.MaxLength = 1
			Me.Columns.Add(Me.dcSubCodUfficio)
			Me.dcDesUfficio = New DataColumn("DesUfficio", GetType(String), Nothing, MappingType.Element)
			Me.dcDesUfficio.MaxLength = 60
			Me.Columns.Add(Me.dcDesUfficio)
			' CodPro2, DesPro2 and NumRea2 repeat the 2/20/7 widths of CodPro1, DesPro1 and
			' NumRea1.
			Me.dcCodPro2 = New DataColumn("CodPro2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodPro2.MaxLength = 2
			Me.Columns.Add(Me.dcCodPro2)
			Me.dcDesPro2 = New DataColumn("DesPro2", GetType(String), Nothing, MappingType.Element)
			Me.dcDesPro2.MaxLength = 20
			Me.Columns.Add(Me.dcDesPro2)
			Me.dcNumRea2 = New DataColumn("NumRea2", GetType(String), Nothing, MappingType.Element)
			Me.dcNumRea2.MaxLength = 7
			Me.Columns.Add(Me.dcNumRea2)
			' Autorizzazione allows 80 characters, the widest String column in this table.
			Me.dcAutorizzazione = New DataColumn("Autorizzazione", GetType(String), Nothing, MappingType.Element)
			Me.dcAutorizzazione.MaxLength = 80
			Me.Columns.Add(Me.dcAutorizzazione)
			' DataSottAll (8), CodComSottAll (4) and ComSottAll (28) have the same shape and
			' widths as the DatNas.../CodCom.../Com... triples further down.
			Me.dcDataSottAll = New DataColumn("DataSottAll", GetType(String), Nothing, MappingType.Element)
			Me.dcDataSottAll.MaxLength = 8
			Me.Columns.Add(Me.dcDataSottAll)
			Me.dcCodComSottAll = New DataColumn("CodComSottAll", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComSottAll.MaxLength = 4
			Me.Columns.Add(Me.dcCodComSottAll)
			Me.dcComSottAll = New DataColumn("ComSottAll", GetType(String), Nothing, MappingType.Element)
			Me.dcComSottAll.MaxLength = 28
			Me.Columns.Add(Me.dcComSottAll)
			' DataRegVerb (8) and NumRegVerb (15) are both Strings, so neither is parsed or
			' range-checked by the column.
			Me.dcDataRegVerb = New DataColumn("DataRegVerb", GetType(String), Nothing, MappingType.Element)
			Me.dcDataRegVerb.MaxLength = 8
			Me.Columns.Add(Me.dcDataRegVerb)
			Me.dcNumRegVerb = New DataColumn("NumRegVerb", GetType(String), Nothing, MappingType.Element)
			Me.dcNumRegVerb.MaxLength = 15
			Me.Columns.Add(Me.dcNumRegVerb)
			' CodicePratica allows 8 characters.
			Me.dcCodicePratica = New DataColumn("CodicePratica", GetType(String), Nothing, MappingType.Element)
			Me.dcCodicePratica.MaxLength = 8
			Me.Columns.Add(Me.dcCodicePratica)
			' PagineNI is a Long (Int64) column; ID_Posizione is the only other one. Values
			' written to it must convert to a whole number in the Int64 range.
			Me.dcPagineNI = New DataColumn("PagineNI", GetType(Long), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcPagineNI)
			' CognPresDir and NomePresDir form a pair with no CodAna... column. PresDir still gets
			' birth and residence columns later.
			Me.dcCognPresDir = New DataColumn("CognPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresDir.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresDir)
			Me.dcNomePresDir = New DataColumn("NomePresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresDir.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresDir)
			' ProfCognome allows 60 characters while ProfNome allows 20, unlike the 20/20 split of
			' the other name pairs.
			Me.dcProfCognome = New DataColumn("ProfCognome", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCognome.MaxLength = 60
			Me.Columns.Add(Me.dcProfCognome)
			Me.dcProfNome = New DataColumn("ProfNome", GetType(String), Nothing, MappingType.Element)
			Me.dcProfNome.MaxLength = 20
			Me.Columns.Add(Me.dcProfNome)
			' ProfCF allows 16 characters, the same width as CodFis.
			Me.dcProfCF = New DataColumn("ProfCF", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCF.MaxLength = 16
			Me.Columns.Add(Me.dcProfCF)
			' ProfQualifica is a Short, whereas Qualifica, added later, is a 50-character String.
			' They are separate columns of different types.
			Me.dcProfQualifica = New DataColumn("ProfQualifica", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcProfQualifica)
			' NumeroAlbo (10), SiglaProvincia (2) and DesProvincia (20) sit side by side with no
			' check between code and description.
			Me.dcNumeroAlbo = New DataColumn("NumeroAlbo", GetType(String), Nothing, MappingType.Element)
			Me.dcNumeroAlbo.MaxLength = 10
			Me.Columns.Add(Me.dcNumeroAlbo)
			Me.dcSiglaProvincia = New DataColumn("SiglaProvincia", GetType(String), Nothing, MappingType.Element)
			Me.dcSiglaProvincia.MaxLength = 2
			Me.Columns.Add(Me.dcSiglaProvincia)
			Me.dcDesProvincia = New DataColumn("DesProvincia", GetType(String), Nothing, MappingType.Element)
			Me.dcDesProvincia.MaxLength = 20
			Me.Columns.Add(Me.dcDesProvincia)
			' CognPresDel and NomePresDel form another pair without a code column.
			Me.dcCognPresDel = New DataColumn("CognPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresDel.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresDel)
			Me.dcNomePresDel = New DataColumn("NomePresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresDel.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresDel)
			' ConformitaDesNI (60) is followed by DichConfCod and DichConfNPag, both one
			' character. The VA, AA, AI and XX variants of ConformitaDes come after those two.
			Me.dcConformitaDesNI = New DataColumn("ConformitaDesNI", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesNI.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesNI)
			' DichConfCod is a one-character String, like every DichConf... column in this table.
			Me.dcDichConfCod = New DataColumn("DichConfCod", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfCod.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfCod)
			Me.dcDichConfNPag = New DataColumn("DichConfNPag", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfNPag.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfNPag)
			' The ConformitaDes columns for VA, AA, AI and XX each allow 60 characters, the same
			' as ConformitaDesNI.
			Me.dcConformitaDesVA = New DataColumn("ConformitaDesVA", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesVA.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesVA)
			Me.dcConformitaDesAA = New DataColumn("ConformitaDesAA", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesAA.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesAA)
			Me.dcConformitaDesAI = New DataColumn("ConformitaDesAI", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesAI.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesAI)
			Me.dcConformitaDesXX = New DataColumn("ConformitaDesXX", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesXX.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesXX)
			' DenGruppoSoc allows 60 characters.
			Me.dcDenGruppoSoc = New DataColumn("DenGruppoSoc", GetType(String), Nothing, MappingType.Element)
			Me.dcDenGruppoSoc.MaxLength = 60
			Me.Columns.Add(Me.dcDenGruppoSoc)
			' Filler15 to Filler20 are 12-character Strings and Filler21 is a Short, the same
			' pattern as Filler02 to Filler14.
			Me.dcFiller15 = New DataColumn("Filler15", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller15.MaxLength = 12
			Me.Columns.Add(Me.dcFiller15)
			Me.dcFiller16 = New DataColumn("Filler16", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller16.MaxLength = 12
			Me.Columns.Add(Me.dcFiller16)
			Me.dcFiller17 = New DataColumn("Filler17", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller17.MaxLength = 12
			Me.Columns.Add(Me.dcFiller17)
			Me.dcFiller18 = New DataColumn("Filler18", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller18.MaxLength = 12
			Me.Columns.Add(Me.dcFiller18)
			Me.dcFiller19 = New DataColumn("Filler19", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller19.MaxLength = 12
			Me.Columns.Add(Me.dcFiller19)
			Me.dcFiller20 = New DataColumn("Filler20", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller20.MaxLength = 12
			Me.Columns.Add(Me.dcFiller20)
			Me.dcFiller21 = New DataColumn("Filler21", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcFiller21)
			' The five Escludi_ flags (NI, VA, VP, AA, AI) are one-character Strings. The column
			' only limits width, so any single character is accepted.
			Me.dcEscludi_NI = New DataColumn("Escludi_NI", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_NI.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_NI)
			Me.dcEscludi_VA = New DataColumn("Escludi_VA", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_VA.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_VA)
			Me.dcEscludi_VP = New DataColumn("Escludi_VP", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_VP.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_VP)
			Me.dcEscludi_AA = New DataColumn("Escludi_AA", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_AA.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_AA)
			Me.dcEscludi_AI = New DataColumn("Escludi_AI", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_AI.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_AI)
			' DataApproBil is an 8-character String, not a DateTime, so the column does no date
			' parsing or validation.
			Me.dcDataApproBil = New DataColumn("DataApproBil", GetType(String), Nothing, MappingType.Element)
			Me.dcDataApproBil.MaxLength = 8
			Me.Columns.Add(Me.dcDataApproBil)
			' Qualifica allows 50 characters.
			Me.dcQualifica = New DataColumn("Qualifica", GetType(String), Nothing, MappingType.Element)
			Me.dcQualifica.MaxLength = 50
			Me.Columns.Add(Me.dcQualifica)
			' Filler22 is a 12-character String, like the other String fillers.
			Me.dcFiller22 = New DataColumn("Filler22", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller22.MaxLength = 12
			Me.Columns.Add(Me.dcFiller22)
			' CodiceValuta allows 3 characters, so a longer code is rejected by the column width.
			Me.dcCodiceValuta = New DataColumn("CodiceValuta", GetType(String), Nothing, MappingType.Element)
			Me.dcCodiceValuta.MaxLength = 3
			Me.Columns.Add(Me.dcCodiceValuta)
			' The ColleLiqui1 to ColleLiqui5 groups each add a 20/20/12 trio, fifteen consecutive
			' columns in all.
			Me.dcCognColleLiqui1 = New DataColumn("CognColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui1.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui1)
			Me.dcNomeColleLiqui1 = New DataColumn("NomeColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui1.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui1)
			Me.dcCodAnaColleLiqui1 = New DataColumn("CodAnaColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui1.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui1)
			Me.dcCognColleLiqui2 = New DataColumn("CognColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui2.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui2)
			Me.dcNomeColleLiqui2 = New DataColumn("NomeColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui2.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui2)
			Me.dcCodAnaColleLiqui2 = New DataColumn("CodAnaColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui2.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui2)
			Me.dcCognColleLiqui3 = New DataColumn("CognColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui3.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui3)
			Me.dcNomeColleLiqui3 = New DataColumn("NomeColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui3.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui3)
			Me.dcCodAnaColleLiqui3 = New DataColumn("CodAnaColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui3.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui3)
			Me.dcCognColleLiqui4 = New DataColumn("CognColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui4.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui4)
			Me.dcNomeColleLiqui4 = New DataColumn("NomeColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui4.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui4)
			Me.dcCodAnaColleLiqui4 = New DataColumn("CodAnaColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui4.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui4)
			Me.dcCognColleLiqui5 = New DataColumn("CognColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui5.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui5)
			Me.dcNomeColleLiqui5 = New DataColumn("NomeColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui5.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui5)
			Me.dcCodAnaColleLiqui5 = New DataColumn("CodAnaColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui5.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui5)
			' AziendaDiProva is a one-character flag.
			Me.dcAziendaDiProva = New DataColumn("AziendaDiProva", GetType(String), Nothing, MappingType.Element)
			Me.dcAziendaDiProva.MaxLength = 1
			Me.Columns.Add(Me.dcAziendaDiProva)
			' FirmaPDFLiqui01 to FirmaPDFLiqui05 use two-digit indexes, while the ColleLiqui
			' columns use one digit. Name-building code must pad these to two digits: slot 3 gives
			' "CognColleLiqui3" but "FirmaPDFLiqui03".
			Me.dcFirmaPDFLiqui01 = New DataColumn("FirmaPDFLiqui01", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui01.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui01)
			Me.dcFirmaPDFLiqui02 = New DataColumn("FirmaPDFLiqui02", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui02.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui02)
			Me.dcFirmaPDFLiqui03 = New DataColumn("FirmaPDFLiqui03", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui03.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui03)
			Me.dcFirmaPDFLiqui04 = New DataColumn("FirmaPDFLiqui04", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui04.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui04)
			Me.dcFirmaPDFLiqui05 = New DataColumn("FirmaPDFLiqui05", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui05.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui05)
			' The three NPag flags are added in the order VA, XX, AA. The ConformitaDes columns
			' use the order VA, AA, AI, XX, so ordinal-based code must follow this one.
			Me.dcDichConfVANPag = New DataColumn("DichConfVANPag", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfVANPag.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfVANPag)
			Me.dcDichConfXXNPag = New DataColumn("DichConfXXNPag", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfXXNPag.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfXXNPag)
			Me.dcDichConfAANPag = New DataColumn("DichConfAANPag", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfAANPag.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfAANPag)
			' Var_Data (8), Var_Ora (6) and Var_SiglaOp (10) form a group. None of them is filled
			' automatically by the table.
			Me.dcVar_Data = New DataColumn("Var_Data", GetType(String), Nothing, MappingType.Element)
			Me.dcVar_Data.MaxLength = 8
			Me.Columns.Add(Me.dcVar_Data)
			Me.dcVar_Ora = New DataColumn("Var_Ora", GetType(String), Nothing, MappingType.Element)
			Me.dcVar_Ora.MaxLength = 6
			Me.Columns.Add(Me.dcVar_Ora)
			Me.dcVar_SiglaOp = New DataColumn("Var_SiglaOp", GetType(String), Nothing, MappingType.Element)
			Me.dcVar_SiglaOp.MaxLength = 10
			Me.Columns.Add(Me.dcVar_SiglaOp)
			' ID_Posizione is the second Long column. It is not auto-incremented; only
			' Sys_Identity is.
			Me.dcID_Posizione = New DataColumn("ID_Posizione", GetType(Long), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcID_Posizione)
			' ProfCodAnaInt allows 12 characters, the width of the CodAna... columns.
			Me.dcProfCodAnaInt = New DataColumn("ProfCodAnaInt", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCodAnaInt.MaxLength = 12
			Me.Columns.Add(Me.dcProfCodAnaInt)
			' From here, each role gets a DatNas/CodCom/Com triple with widths 8, 4 and 28. The
			' order is Amm, Liq, ColleLiqui1 to 5, Pres, AmmDel, AmmiDis, AmmiCon1 to 5, PresDir
			' and PresDual.
			Me.dcDatNasAmm = New DataColumn("DatNasAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmm.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmm)
			Me.dcCodComAmm = New DataColumn("CodComAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmm.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmm)
			Me.dcComAmm = New DataColumn("ComAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmm.MaxLength = 28
			Me.Columns.Add(Me.dcComAmm)
			' The Liq birth triple has its own cells; nothing copies the Amm values into it.
			Me.dcDatNasLiq = New DataColumn("DatNasLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasLiq.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasLiq)
			Me.dcCodComLiq = New DataColumn("CodComLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComLiq.MaxLength = 4
			Me.Columns.Add(Me.dcCodComLiq)
			Me.dcComLiq = New DataColumn("ComLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcComLiq.MaxLength = 28
			Me.Columns.Add(Me.dcComLiq)
			' The ColleLiqui birth triples follow in slot order, 1 to 5, for fifteen columns.
			Me.dcDatNasColleLiqui1 = New DataColumn("DatNasColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui1.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui1)
			Me.dcCodComColleLiqui1 = New DataColumn("CodComColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui1.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui1)
			Me.dcComColleLiqui1 = New DataColumn("ComColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui1.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui1)
			Me.dcDatNasColleLiqui2 = New DataColumn("DatNasColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui2.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui2)
			Me.dcCodComColleLiqui2 = New DataColumn("CodComColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui2.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui2)
			Me.dcComColleLiqui2 = New DataColumn("ComColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui2.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui2)
			Me.dcDatNasColleLiqui3 = New DataColumn("DatNasColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui3.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui3)
			Me.dcCodComColleLiqui3 = New DataColumn("CodComColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui3.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui3)
			Me.dcComColleLiqui3 = New DataColumn("ComColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui3.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui3)
			Me.dcDatNasColleLiqui4 = New DataColumn("DatNasColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui4.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui4)
			Me.dcCodComColleLiqui4 = New DataColumn("CodComColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui4.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui4)
			Me.dcComColleLiqui4 = New DataColumn("ComColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui4.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui4)
			Me.dcDatNasColleLiqui5 = New DataColumn("DatNasColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui5.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui5)
			Me.dcCodComColleLiqui5 = New DataColumn("CodComColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui5.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui5)
			Me.dcComColleLiqui5 = New DataColumn("ComColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui5.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui5)
			' The date column here is DatNasPre, while bridator neighbours are CodComPres and
			' ComPres. Code that builds column names from a common suffix must handle this one
			' separately.
			Me.dcDatNasPre = New DataColumn("DatNasPre", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasPre.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasPre)
			Me.dcCodComPres = New DataColumn("CodComPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComPres.MaxLength = 4
			Me.Columns.Add(Me.dcCodComPres)
			Me.dcComPres = New DataColumn("ComPres", GetType(String), Nothing, MappingType.Element)
			Me.dcComPres.MaxLength = 28
			Me.Columns.Add(Me.dcComPres)
			Me.dcDatNasAmmDel = New DataColumn("DatNasAmmDel", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmDel.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmDel)
			Me.dcCodComAmmDel = New DataColumn("CodComAmmDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmDel.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmDel)
			Me.dcComAmmDel = New DataColumn("ComAmmDel", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmDel.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmDel)
			' The AmmiDis birth triple keeps "Ammi" in all three names.
			Me.dcDatNasAmmiDis = New DataColumn("DatNasAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiDis.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiDis)
			Me.dcCodComAmmiDis = New DataColumn("CodComAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiDis.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiDis)
			Me.dcComAmmiDis = New DataColumn("ComAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiDis.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiDis)
			' The AmmiCon birth triples run from slot 1 to 5 in order, three columns per slot.
			Me.dcDatNasAmmiCon1 = New DataColumn("DatNasAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon1.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon1)
			Me.dcCodComAmmiCon1 = New DataColumn("CodComAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon1.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon1)
			Me.dcComAmmiCon1 = New DataColumn("ComAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon1.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon1)
			Me.dcDatNasAmmiCon2 = New DataColumn("DatNasAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon2.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon2)
			Me.dcCodComAmmiCon2 = New DataColumn("CodComAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon2.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon2)
			Me.dcComAmmiCon2 = New DataColumn("ComAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon2.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon2)
			Me.dcDatNasAmmiCon3 = New DataColumn("DatNasAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon3.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon3)
			Me.dcCodComAmmiCon3 = New DataColumn("CodComAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon3.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon3)
			Me.dcComAmmiCon3 = New DataColumn("ComAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon3.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon3)
			Me.dcDatNasAmmiCon4 = New DataColumn("DatNasAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon4.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon4)
			Me.dcCodComAmmiCon4 = New DataColumn("CodComAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon4.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon4)
			Me.dcComAmmiCon4 = New DataColumn("ComAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon4.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon4)
			Me.dcDatNasAmmiCon5 = New DataColumn("DatNasAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon5.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon5)
			Me.dcCodComAmmiCon5 = New DataColumn("CodComAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon5.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon5)
			Me.dcComAmmiCon5 = New DataColumn("ComAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon5.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon5)
			' The PresDir birth triple uses "PresDir" in all three names.
			Me.dcDatNasPresDir = New DataColumn("DatNasPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasPresDir.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasPresDir)
			Me.dcCodComPresDir = New DataColumn("CodComPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComPresDir.MaxLength = 4
			Me.Columns.Add(Me.dcCodComPresDir)
			Me.dcComPresDir = New DataColumn("ComPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcComPresDir.MaxLength = 28
			Me.Columns.Add(Me.dcComPresDir)
			' The PresDual triple is the last birth triple before the Prof address columns.
			Me.dcDatNasPresDual = New DataColumn("DatNasPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasPresDual.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasPresDual)
			Me.dcCodComPresDual = New DataColumn("CodComPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComPresDual.MaxLength = 4
			Me.Columns.Add(Me.dcCodComPresDual)
			Me.dcComPresDual = New DataColumn("ComPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcComPresDual.MaxLength = 28
			Me.Columns.Add(Me.dcComPresDual)
			' ProfCodComFis, ProfComFis, ProfProFis, ProfIndFis and ProfCapFis use widths 4, 28,
			' 2, 30 and 5, like the residence groups below. The order differs, though: here Cap
			' comes after Ind, while in the residence groups CapRes... comes before IndRes....
			Me.dcProfCodComFis = New DataColumn("ProfCodComFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCodComFis.MaxLength = 4
			Me.Columns.Add(Me.dcProfCodComFis)
			Me.dcProfComFis = New DataColumn("ProfComFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfComFis.MaxLength = 28
			Me.Columns.Add(Me.dcProfComFis)
			Me.dcProfProFis = New DataColumn("ProfProFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfProFis.MaxLength = 2
			Me.Columns.Add(Me.dcProfProFis)
			Me.dcProfIndFis = New DataColumn("ProfIndFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfIndFis.MaxLength = 30
			Me.Columns.Add(Me.dcProfIndFis)
			Me.dcProfCapFis = New DataColumn("ProfCapFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCapFis.MaxLength = 5
			Me.Columns.Add(Me.dcProfCapFis)
			' ProfPreTel (4) and ProfNumTel (8) repeat the PreTel/NumTel split for the Prof
			' columns.
			Me.dcProfPreTel = New DataColumn("ProfPreTel", GetType(String), Nothing, MappingType.Element)
			Me.dcProfPreTel.MaxLength = 4
			Me.Columns.Add(Me.dcProfPreTel)
			Me.dcProfNumTel = New DataColumn("ProfNumTel", GetType(String), Nothing, MappingType.Element)
			Me.dcProfNumTel.MaxLength = 8
			Me.Columns.Add(Me.dcProfNumTel)
			' ProfEMail allows 50 characters, like the other EMail columns.
			Me.dcProfEMail = New DataColumn("ProfEMail", GetType(String), Nothing, MappingType.Element)
			Me.dcProfEMail.MaxLength = 50
			Me.Columns.Add(Me.dcProfEMail)
			' Sys_Identity is an Integer that NewRow fills in automatically: in a fresh table the
			' first row gets 1 and the next gets 2. A row created by NewRow but never added still
			' uses up its number, so stored values can have gaps. With AllowDBNull false, a null
			' in this cell is refused. In this table it is not part of the unique constraint.
			Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, MappingType.Element)
			Me.dcSys_Identity.AllowDBNull = false
			Me.dcSys_Identity.AutoIncrement = true
			Me.dcSys_Identity.AutoIncrementSeed = 1
			Me.dcSys_Identity.AutoIncrementStep = 1
			Me.Columns.Add(Me.dcSys_Identity)
			' Telefono and ProfTelefono are 12-character Strings.
			Me.dcTelefono = New DataColumn("Telefono", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefono.MaxLength = 12
			Me.Columns.Add(Me.dcTelefono)
			Me.dcProfTelefono = New DataColumn("ProfTelefono", GetType(String), Nothing, MappingType.Element)
			Me.dcProfTelefono.MaxLength = 12
			Me.Columns.Add(Me.dcProfTelefono)
			' From here, each role gets eight residence and contact columns: CodFis (16),
			' CodComRes (4), ComRes (28), PrRes (2), CapRes (5), IndRes (30), Telefono (12) and
			' EMail (50). The roles, in order, are Amm, Liq, ColleLiqui1 to 5, Pres, AmmiDel,
			' AmmiDis, AmmiCon1 to 5, PresDir and PresDel: 17 roles and 136 columns.
			Me.dcCodFisAmm = New DataColumn("CodFisAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmm.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmm)
			Me.dcCodComResAmm = New DataColumn("CodComResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmm.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmm)
			Me.dcComResAmm = New DataColumn("ComResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmm.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmm)
			Me.dcPrResAmm = New DataColumn("PrResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmm.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmm)
			Me.dcCapResAmm = New DataColumn("CapResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmm.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmm)
			Me.dcIndResAmm = New DataColumn("IndResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmm.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmm)
			Me.dcTelefonoAmm = New DataColumn("TelefonoAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmm.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmm)
			Me.dcEMailAmm = New DataColumn("EMailAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmm.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmm)
			' The Liq group repeats the Amm widths column for column.
			Me.dcCodFisLiq = New DataColumn("CodFisLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisLiq.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisLiq)
			Me.dcCodComResLiq = New DataColumn("CodComResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResLiq.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResLiq)
			Me.dcComResLiq = New DataColumn("ComResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcComResLiq.MaxLength = 28
			Me.Columns.Add(Me.dcComResLiq)
			Me.dcPrResLiq = New DataColumn("PrResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResLiq.MaxLength = 2
			Me.Columns.Add(Me.dcPrResLiq)
			Me.dcCapResLiq = New DataColumn("CapResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResLiq.MaxLength = 5
			Me.Columns.Add(Me.dcCapResLiq)
			Me.dcIndResLiq = New DataColumn("IndResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResLiq.MaxLength = 30
			Me.Columns.Add(Me.dcIndResLiq)
			Me.dcTelefonoLiq = New DataColumn("TelefonoLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoLiq.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoLiq)
			Me.dcEMailLiq = New DataColumn("EMailLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailLiq.MaxLength = 50
			Me.Columns.Add(Me.dcEMailLiq)
			' ColleLiqui1 starts the five numbered residence groups. Each slot's eight columns are
			' consecutive.
			Me.dcCodFisColleLiqui1 = New DataColumn("CodFisColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui1.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui1)
			Me.dcCodComResColleLiqui1 = New DataColumn("CodComResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui1.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui1)
			Me.dcComResColleLiqui1 = New DataColumn("ComResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui1.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui1)
			Me.dcPrResColleLiqui1 = New DataColumn("PrResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui1.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui1)
			Me.dcCapResColleLiqui1 = New DataColumn("CapResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui1.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui1)
			Me.dcIndResColleLiqui1 = New DataColumn("IndResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui1.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui1)
			Me.dcTelefonoColleLiqui1 = New DataColumn("TelefonoColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui1.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui1)
			Me.dcEMailColleLiqui1 = New DataColumn("EMailColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui1.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui1)
			' ColleLiqui2 uses the same eight widths as slot 1.
			Me.dcCodFisColleLiqui2 = New DataColumn("CodFisColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui2.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui2)
			Me.dcCodComResColleLiqui2 = New DataColumn("CodComResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui2.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui2)
			Me.dcComResColleLiqui2 = New DataColumn("ComResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui2.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui2)
			Me.dcPrResColleLiqui2 = New DataColumn("PrResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui2.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui2)
			Me.dcCapResColleLiqui2 = New DataColumn("CapResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui2.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui2)
			Me.dcIndResColleLiqui2 = New DataColumn("IndResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui2.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui2)
			Me.dcTelefonoColleLiqui2 = New DataColumn("TelefonoColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui2.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui2)
			Me.dcEMailColleLiqui2 = New DataColumn("EMailColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui2.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui2)
			' ColleLiqui3 uses the same layout.
			Me.dcCodFisColleLiqui3 = New DataColumn("CodFisColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui3.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui3)
			Me.dcCodComResColleLiqui3 = New DataColumn("CodComResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui3.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui3)
			Me.dcComResColleLiqui3 = New DataColumn("ComResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui3.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui3)
			Me.dcPrResColleLiqui3 = New DataColumn("PrResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui3.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui3)
			Me.dcCapResColleLiqui3 = New DataColumn("CapResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui3.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui3)
			Me.dcIndResColleLiqui3 = New DataColumn("IndResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui3.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui3)
			Me.dcTelefonoColleLiqui3 = New DataColumn("TelefonoColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui3.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui3)
			Me.dcEMailColleLiqui3 = New DataColumn("EMailColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui3.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui3)
			' ColleLiqui4 uses the same layout.
			Me.dcCodFisColleLiqui4 = New DataColumn("CodFisColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui4.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui4)
			Me.dcCodComResColleLiqui4 = New DataColumn("CodComResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui4.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui4)
			Me.dcComResColleLiqui4 = New DataColumn("ComResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui4.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui4)
			Me.dcPrResColleLiqui4 = New DataColumn("PrResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui4.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui4)
			Me.dcCapResColleLiqui4 = New DataColumn("CapResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui4.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui4)
			Me.dcIndResColleLiqui4 = New DataColumn("IndResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui4.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui4)
			Me.dcTelefonoColleLiqui4 = New DataColumn("TelefonoColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui4.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui4)
			Me.dcEMailColleLiqui4 = New DataColumn("EMailColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui4.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui4)
			' ColleLiqui5 is the last ColleLiqui slot. No sixth slot exists in the column set.
			Me.dcCodFisColleLiqui5 = New DataColumn("CodFisColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui5.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui5)
			Me.dcCodComResColleLiqui5 = New DataColumn("CodComResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui5.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui5)
			Me.dcComResColleLiqui5 = New DataColumn("ComResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui5.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui5)
			Me.dcPrResColleLiqui5 = New DataColumn("PrResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui5.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui5)
			Me.dcCapResColleLiqui5 = New DataColumn("CapResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui5.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui5)
			Me.dcIndResColleLiqui5 = New DataColumn("IndResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui5.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui5)
			Me.dcTelefonoColleLiqui5 = New DataColumn("TelefonoColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui5.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui5)
			Me.dcEMailColleLiqui5 = New DataColumn("EMailColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui5.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui5)
			' The Pres residence group spells the role "Pres", while its birth-date column is
			' spelled DatNasPre.
			Me.dcCodFisPres = New DataColumn("CodFisPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisPres.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisPres)
			Me.dcCodComResPres = New DataColumn("CodComResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResPres.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResPres)
			Me.dcComResPres = New DataColumn("ComResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcComResPres.MaxLength = 28
			Me.Columns.Add(Me.dcComResPres)
			Me.dcPrResPres = New DataColumn("PrResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResPres.MaxLength = 2
			Me.Columns.Add(Me.dcPrResPres)
			Me.dcCapResPres = New DataColumn("CapResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResPres.MaxLength = 5
			Me.Columns.Add(Me.dcCapResPres)
			Me.dcIndResPres = New DataColumn("IndResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResPres.MaxLength = 30
			Me.Columns.Add(Me.dcIndResPres)
			Me.dcTelefonoPres = New DataColumn("TelefonoPres", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoPres.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoPres)
			Me.dcEMailPres = New DataColumn("EMailPres", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailPres.MaxLength = 50
			Me.Columns.Add(Me.dcEMailPres)
			' The residence group for this role is spelled "AmmiDel", while its birth triple uses
			' "AmmDel".
			Me.dcCodFisAmmiDel = New DataColumn("CodFisAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiDel.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiDel)
			Me.dcCodComResAmmiDel = New DataColumn("CodComResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiDel.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiDel)
			Me.dcComResAmmiDel = New DataColumn("ComResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiDel.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiDel)
			Me.dcPrResAmmiDel = New DataColumn("PrResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiDel.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiDel)
			Me.dcCapResAmmiDel = New DataColumn("CapResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiDel.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiDel)
			Me.dcIndResAmmiDel = New DataColumn("IndResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiDel.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiDel)
			Me.dcTelefonoAmmiDel = New DataColumn("TelefonoAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiDel.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiDel)
			Me.dcEMailAmmiDel = New DataColumn("EMailAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiDel.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiDel)
			' The AmmiDis group keeps "AmmiDis" in all eight names.
			Me.dcCodFisAmmiDis = New DataColumn("CodFisAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiDis.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiDis)
			Me.dcCodComResAmmiDis = New DataColumn("CodComResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiDis.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiDis)
			Me.dcComResAmmiDis = New DataColumn("ComResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiDis.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiDis)
			Me.dcPrResAmmiDis = New DataColumn("PrResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiDis.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiDis)
			Me.dcCapResAmmiDis = New DataColumn("CapResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiDis.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiDis)
			Me.dcIndResAmmiDis = New DataColumn("IndResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiDis.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiDis)
			Me.dcTelefonoAmmiDis = New DataColumn("TelefonoAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiDis.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiDis)
			Me.dcEMailAmmiDis = New DataColumn("EMailAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiDis.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiDis)
			' AmmiCon1 starts five residence slots with identical widths.
			Me.dcCodFisAmmiCon1 = New DataColumn("CodFisAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon1.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon1)
			Me.dcCodComResAmmiCon1 = New DataColumn("CodComResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon1.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon1)
			Me.dcComResAmmiCon1 = New DataColumn("ComResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon1.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon1)
			Me.dcPrResAmmiCon1 = New DataColumn("PrResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon1.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon1)
			Me.dcCapResAmmiCon1 = New DataColumn("CapResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon1.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon1)
			Me.dcIndResAmmiCon1 = New DataColumn("IndResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon1.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon1)
			Me.dcTelefonoAmmiCon1 = New DataColumn("TelefonoAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon1.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon1)
			Me.dcEMailAmmiCon1 = New DataColumn("EMailAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon1.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon1)
			' AmmiCon2 has the same eight columns as slot 1.
			Me.dcCodFisAmmiCon2 = New DataColumn("CodFisAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon2.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon2)
			Me.dcCodComResAmmiCon2 = New DataColumn("CodComResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon2.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon2)
			Me.dcComResAmmiCon2 = New DataColumn("ComResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon2.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon2)
			Me.dcPrResAmmiCon2 = New DataColumn("PrResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon2.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon2)
			Me.dcCapResAmmiCon2 = New DataColumn("CapResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon2.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon2)
			Me.dcIndResAmmiCon2 = New DataColumn("IndResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon2.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon2)
			Me.dcTelefonoAmmiCon2 = New DataColumn("TelefonoAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon2.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon2)
			Me.dcEMailAmmiCon2 = New DataColumn("EMailAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon2.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon2)
			' AmmiCon3 has the same eight columns.
			Me.dcCodFisAmmiCon3 = New DataColumn("CodFisAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon3.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon3)
			Me.dcCodComResAmmiCon3 = New DataColumn("CodComResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon3.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon3)
			Me.dcComResAmmiCon3 = New DataColumn("ComResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon3.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon3)
			Me.dcPrResAmmiCon3 = New DataColumn("PrResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon3.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon3)
			Me.dcCapResAmmiCon3 = New DataColumn("CapResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon3.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon3)
			Me.dcIndResAmmiCon3 = New DataColumn("IndResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon3.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon3)
			Me.dcTelefonoAmmiCon3 = New DataColumn("TelefonoAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon3.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon3)
			Me.dcEMailAmmiCon3 = New DataColumn("EMailAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon3.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon3)
			' AmmiCon4 has the same eight columns.
			Me.dcCodFisAmmiCon4 = New DataColumn("CodFisAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon4.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon4)
			Me.dcCodComResAmmiCon4 = New DataColumn("CodComResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon4.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon4)
			Me.dcComResAmmiCon4 = New DataColumn("ComResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon4.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon4)
			Me.dcPrResAmmiCon4 = New DataColumn("PrResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon4.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon4)
			Me.dcCapResAmmiCon4 = New DataColumn("CapResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon4.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon4)
			Me.dcIndResAmmiCon4 = New DataColumn("IndResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon4.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon4)
			Me.dcTelefonoAmmiCon4 = New DataColumn("TelefonoAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon4.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon4)
			Me.dcEMailAmmiCon4 = New DataColumn("EMailAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon4.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon4)
			' AmmiCon5 is the last AmmiCon slot.
			Me.dcCodFisAmmiCon5 = New DataColumn("CodFisAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon5.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon5)
			Me.dcCodComResAmmiCon5 = New DataColumn("CodComResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon5.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon5)
			Me.dcComResAmmiCon5 = New DataColumn("ComResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon5.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon5)
			Me.dcPrResAmmiCon5 = New DataColumn("PrResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon5.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon5)
			Me.dcCapResAmmiCon5 = New DataColumn("CapResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon5.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon5)
			Me.dcIndResAmmiCon5 = New DataColumn("IndResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon5.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon5)
			Me.dcTelefonoAmmiCon5 = New DataColumn("TelefonoAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon5.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon5)
			Me.dcEMailAmmiCon5 = New DataColumn("EMailAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon5.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon5)
			' The PresDir residence group follows the same eight-column layout.
			Me.dcCodFisPresDir = New DataColumn("CodFisPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisPresDir.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisPresDir)
			Me.dcCodComResPresDir = New DataColumn("CodComResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResPresDir.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResPresDir)
			Me.dcComResPresDir = New DataColumn("ComResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcComResPresDir.MaxLength = 28
			Me.Columns.Add(Me.dcComResPresDir)
			Me.dcPrResPresDir = New DataColumn("PrResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResPresDir.MaxLength = 2
			Me.Columns.Add(Me.dcPrResPresDir)
			Me.dcCapResPresDir = New DataColumn("CapResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResPresDir.MaxLength = 5
			Me.Columns.Add(Me.dcCapResPresDir)
			Me.dcIndResPresDir = New DataColumn("IndResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResPresDir.MaxLength = 30
			Me.Columns.Add(Me.dcIndResPresDir)
			Me.dcTelefonoPresDir = New DataColumn("TelefonoPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoPresDir.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoPresDir)
			Me.dcEMailPresDir = New DataColumn("EMailPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailPresDir.MaxLength = 50
			Me.Columns.Add(Me.dcEMailPresDir)
			' PresDel gets residence columns here but no DatNas... birth triple in this method.
			Me.dcCodFisPresDel = New DataColumn("CodFisPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisPresDel.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisPresDel)
			Me.dcCodComResPresDel = New DataColumn("CodComResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResPresDel.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResPresDel)
			Me.dcComResPresDel = New DataColumn("ComResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcComResPresDel.MaxLength = 28
			Me.Columns.Add(Me.dcComResPresDel)
			Me.dcPrResPresDel = New DataColumn("PrResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResPresDel.MaxLength = 2
			Me.Columns.Add(Me.dcPrResPresDel)
			Me.dcCapResPresDel = New DataColumn("CapResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResPresDel.MaxLength = 5
			Me.Columns.Add(Me.dcCapResPresDel)
			Me.dcIndResPresDel = New DataColumn("IndResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResPresDel.MaxLength = 30
			Me.Columns.Add(Me.dcIndResPresDel)
			Me.dcTelefonoPresDel = New DataColumn("TelefonoPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoPresDel.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoPresDel)
			Me.dcEMailPresDel = New DataColumn("EMailPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailPresDel.MaxLength = 50
			Me.Columns.Add(Me.dcEMailPresDel)
			' InsManProf is a Short.
			Me.dcInsManProf = New DataColumn("InsManProf", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcInsManProf)
			' DataUltimoPeriodo is the last column added, so it has the highest ordinal of any
			' column in this method. Columns added later in this method follow it and leave every
			' existing ordinal unchanged.
			Me.dcDataUltimoPeriodo = New DataColumn("DataUltimoPeriodo", GetType(String), Nothing, MappingType.Element)
			Me.dcDataUltimoPeriodo.MaxLength = 8
			Me.Columns.Add(Me.dcDataUltimoPeriodo)
			
			' The constraint must come after KeyDic has been added to Columns, because a
			' constraint on a column from outside the table throws. Passing true makes KeyDic
			' the table's PrimaryKey, which also forces AllowDBNull false on it. Adding a row
			' with a null KeyDic throws NoNullAllowedException, and adding a second row with a
			' value already present throws ConstraintException. Rows.Find and Merge match rows
			' on this single column, so two rows that differ only in the other "PK"-marked
			' columns are treated as the same row. Unless CaseSensitive is turned on for the
			' table or bridator data set, KeyDic values that differ only in letter case also count
			' as duplicates. The constraint name "UqcBIL_001" must stay unique within the
			' table, or Constraints.Add throws.
			Constraints.Add(New UniqueConstraint("UqcBIL_001", New DataColumn() { Me.dcKeyDic}, true))
		End Sub 'InitClass
	End Class '_BIL_001DataTable
End Class 'dsTraBIL_Periodo

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Returns the DataColumn object stored by InitClass, not a copy. Changing a property of
        ''' the returned object, such as MaxLength, changes the column for every row in the table.
        ''' The field is set only after InitClass has run for this instance.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        ''' <summary>
        ''' These getters do no lookup by name; they return the cached field. Changing a column's
        ''' ColumnName at run time leaves them pointing at the same object.
        ''' </summary>
        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        ''' <summary>
        ''' OraVar is the partner of DatVar. The same Dat/Ora naming recurs as DatVarOmn/OraVarOmn
        ''' and DatVarAmm/OraVarAmm, and as Var_Data/Var_Ora next to Var_SiglaOp. These getters do
        ''' nothing to keep a pair in step, so code that writes one member of a pair decides on bridator
        ''' own whether to write the other.
        ''' </summary>
        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        ''' <summary>
        ''' FlagEditColumn gives the one-character column at ordinal 3.
        ''' </summary>
        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        ''' <summary>
        ''' This is the only column in the table's PrimaryKey. The other getters for "PK"-marked
        ''' columns return columns outside the key.
        ''' </summary>
        Public ReadOnly Property KeyDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyDic
            End Get
        End Property
        
        ''' <summary>
        ''' KeyRagSocColumn returns a column marked "PK" that is not in the unique constraint.
        ''' </summary>
        Public ReadOnly Property KeyRagSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyRagSoc
            End Get
        End Property
        
        ''' <summary>
        ''' KeyCodFisColumn returns the 17-character key-marked column, which is one character wider
        ''' than CodFisColumn.
        ''' </summary>
        Public ReadOnly Property KeyCodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyCodFis
            End Get
        End Property
        
        ''' <summary>
        ''' TipoSocColumn returns a Short column. The values it can hold are Int16 values, not text.
        ''' </summary>
        Public ReadOnly Property TipoSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoSoc
            End Get
        End Property
        
        ''' <summary>
        ''' ParIvaColumn returns the 11-character String column.
        ''' </summary>
        Public ReadOnly Property ParIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcParIva
            End Get
        End Property
        
        Public ReadOnly Property CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        
        Public ReadOnly Property SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSubIns
            End Get
        End Property
        
        Public ReadOnly Property Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenom1
            End Get
        End Property
        
        Public ReadOnly Property Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property
        
        ''' <summary>
        ''' ReddIrapColumn returns the first of the five Short columns marked "PK".
        ''' </summary>
        Public ReadOnly Property ReddIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrap
            End Get
        End Property
        
        ''' <summary>
        ''' The column returned here has no value check of its own. The 0 to 5 rule exists only in
        ''' the TipoDich row setter.
        ''' </summary>
        Public ReadOnly Property TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDich
            End Get
        End Property
        
        Public ReadOnly Property TipoDichIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDichIrap
            End Get
        End Property
        
        Public ReadOnly Property TipoDichCNMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDichCNM
            End Get
        End Property
        
        Public ReadOnly Property TipoDichSemp770Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDichSemp770
            End Get
        End Property
        
        Public ReadOnly Property CorrIntParz770Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCorrIntParz770
            End Get
        End Property
        
        ''' <summary>
        ''' ImpDalColumn returns a String column, so sorting on it is textual.
        ''' </summary>
        Public ReadOnly Property ImpDalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpDal
            End Get
        End Property
        
        Public ReadOnly Property ImpAlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpAl
            End Get
        End Property
        
        ''' <summary>
        ''' SimulazioneColumn returns the one-character "PK"-marked column. _BIL_004 has its own
        ''' Simulazione column.
        ''' </summary>
        Public ReadOnly Property SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSimulazione
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichCNMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichCNM
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichIrap
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichRedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichRed
            End Get
        End Property
        
        Public ReadOnly Property DatVarOmnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarOmn
            End Get
        End Property
        
        Public ReadOnly Property OraVarOmnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarOmn
            End Get
        End Property
        
        ''' <summary>
        ''' CodAnagColumn returns the last "PK"-marked column in the table.
        ''' </summary>
        Public ReadOnly Property CodAnagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnag
            End Get
        End Property
        
        Public ReadOnly Property NoGestAnagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGestAnag
            End Get
        End Property
        
        Public ReadOnly Property CodComLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComLeg
            End Get
        End Property
        
        Public ReadOnly Property ComLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComLeg
            End Get
        End Property
        
        Public ReadOnly Property ProLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProLeg
            End Get
        End Property
        
        Public ReadOnly Property IndLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndLeg
            End Get
        End Property
        
        Public ReadOnly Property CapLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapLeg
            End Get
        End Property
        
        Public ReadOnly Property PreTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPreTel
            End Get
        End Property
        
        Public ReadOnly Property NumTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTel
            End Get
        End Property
        
        Public ReadOnly Property CodPro1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodPro1
            End Get
        End Property
        
        Public ReadOnly Property DesPro1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesPro1
            End Get
        End Property
        
        Public ReadOnly Property NumRea1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumRea1
            End Get
        End Property
        
        ''' <summary>
        ''' CapSocEuroColumn returns a Decimal column, which has no MaxLength.
        ''' </summary>
        Public ReadOnly Property CapSocEuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapSocEuro
            End Get
        End Property
        
        Public ReadOnly Property NumAzioniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumAzioni
            End Get
        End Property
        
        ''' <summary>
        ''' SotCapitaleColumn returns an 8-character String column, even though its neighbours are
        ''' Decimal.
        ''' </summary>
        Public ReadOnly Property SotCapitaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSotCapitale
            End Get
        End Property
        
        Public ReadOnly Property CapVersEuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapVersEuro
            End Get
        End Property
        
        Public ReadOnly Property ComCamComColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComCamCom
            End Get
        End Property
        
        Public ReadOnly Property NomeTribColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeTrib
            End Get
        End Property
        
        Public ReadOnly Property QuotaBorsaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuotaBorsa
            End Get
        End Property
        
        Public ReadOnly Property AlboCooperativoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAlboCooperativo
            End Get
        End Property
        
        Public ReadOnly Property SocDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocDir
            End Get
        End Property
        
        Public ReadOnly Property CodiceAttiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodiceAtti
            End Get
        End Property
        
        Public ReadOnly Property DescrAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDescrAtt
            End Get
        End Property
        
        Public ReadOnly Property DenomCapoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenomCapo
            End Get
        End Property
        
        Public ReadOnly Property CodEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodEst
            End Get
        End Property
        
        Public ReadOnly Property EsteroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEstero
            End Get
        End Property
        
        ''' <summary>
        ''' IndicazioneXBRLColumn returns a Short column.
        ''' </summary>
        Public ReadOnly Property IndicazioneXBRLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndicazioneXBRL
            End Get
        End Property
        
        Public ReadOnly Property SocLiquidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocLiquida
            End Get
        End Property
        
        Public ReadOnly Property SocUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocUnico
            End Get
        End Property
        
        ''' <summary>
        ''' The filler getters return columns of two types. Filler02 to Filler12 are Strings and
        ''' Filler13 and Filler14 are Shorts.
        ''' </summary>
        Public ReadOnly Property Filler02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller02
            End Get
        End Property
        
        Public ReadOnly Property Filler03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller03
            End Get
        End Property
        
        Public ReadOnly Property Filler04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller04
            End Get
        End Property
        
        Public ReadOnly Property Filler05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller05
            End Get
        End Property
        
        Public ReadOnly Property Filler06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller06
            End Get
        End Property
        
        Public ReadOnly Property Filler07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller07
            End Get
        End Property
        
        Public ReadOnly Property Filler08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller08
            End Get
        End Property
        
        Public ReadOnly Property Filler09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller09
            End Get
        End Property
        
        Public ReadOnly Property Filler10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller10
            End Get
        End Property
        
        Public ReadOnly Property Filler11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller11
            End Get
        End Property
        
        Public ReadOnly Property Filler12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller12
            End Get
        End Property
        
        ''' <summary>
        ''' Filler13Column is a Short column, so its MaxLength stays at the default and is not
        ''' enforced.
        ''' </summary>
        Public ReadOnly Property Filler13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller13
            End Get
        End Property
        
        Public ReadOnly Property Filler14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller14
            End Get
        End Property
        
        ''' <summary>
        ''' EMailColumn returns the 50-character column.
        ''' </summary>
        Public ReadOnly Property EMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMail
            End Get
        End Property
        
        Public ReadOnly Property NonInviareMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNonInviareMail
            End Get
        End Property
        
        ''' <summary>
        ''' TipoAmmColumn returns a Short column.
        ''' </summary>
        Public ReadOnly Property TipoAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoAmm
            End Get
        End Property
        
        Public ReadOnly Property DatVarAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarAmm
            End Get
        End Property
        
        Public ReadOnly Property OraVarAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarAmm
            End Get
        End Property
        
        Public ReadOnly Property CognAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmm
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmm
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmm
            End Get
        End Property
        
        Public ReadOnly Property CognLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognLiq
            End Get
        End Property
        
        Public ReadOnly Property NomeLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeLiq
            End Get
        End Property
        
        Public ReadOnly Property CodAnaLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaLiq
            End Get
        End Property
        
        ''' <summary>
        ''' CognPresColumn starts the Pres group, whose four columns include FirmaDocPDFPres.
        ''' </summary>
        Public ReadOnly Property CognPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPres
            End Get
        End Property
        
        Public ReadOnly Property NomePresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePres
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDFPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDFPres
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaPres
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDFAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDFAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiDel
            End Get
        End Property
        
        ''' <summary>
        ''' CognAmmiDisColumn starts the AmmiDis trio, which has no signature column.
        ''' </summary>
        Public ReadOnly Property CognAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiDis
            End Get
        End Property
        
        ''' <summary>
        ''' The AmmiCon slots run from 1 to 5, and each slot has four columns: CognAmmiCon&lt;n&gt;,
        ''' NomeAmmiCon&lt;n&gt;, FirmaDocPDF&lt;nn&gt; and CodAnaAmmiCon&lt;n&gt;. The signature
        ''' column pads the slot number to two digits, while bridator neighbours do not. For slot 3 the
        ''' names are "CognAmmiCon3", "NomeAmmiCon3", "FirmaDocPDF03" and "CodAnaAmmiCon3", so
        ''' name-building code must format the signature index with two digits.
        ''' </summary>
        Public ReadOnly Property CognAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon1
            End Get
        End Property
        
        ''' <summary>
        ''' FirmaDocPDF01 goes with slot 1 of AmmiCon only by bridator position and number. Nothing in
        ''' the name ties it to AmmiCon, so renumbering a slot means changing both spellings
        ''' together.
        ''' </summary>
        Public ReadOnly Property FirmaDocPDF01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF01
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF02
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF03
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF04
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CognAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property NomeAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property FirmaDocPDF05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaDocPDF05
            End Get
        End Property
        
        Public ReadOnly Property CodAnaAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CognPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresDual
            End Get
        End Property
        
        Public ReadOnly Property NomePresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresDual
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaPresDual
            End Get
        End Property
        
        Public ReadOnly Property CognCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColl
            End Get
        End Property
        
        Public ReadOnly Property NomeCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColl
            End Get
        End Property
        
        Public ReadOnly Property CodAnaCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColl
            End Get
        End Property
        
        Public ReadOnly Property CognPresComiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresComi
            End Get
        End Property
        
        Public ReadOnly Property NomePresComiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresComi
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresComiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaPresComi
            End Get
        End Property
        
        Public ReadOnly Property CognPresConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresCons
            End Get
        End Property
        
        Public ReadOnly Property NomePresConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresCons
            End Get
        End Property
        
        Public ReadOnly Property CodAnaPresConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaPresCons
            End Get
        End Property
        
        ''' <summary>
        ''' The Reviso getters follow the column names as they stand, with Cognome/Nome at the end.
        ''' </summary>
        Public ReadOnly Property RevisoCognomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRevisoCognome
            End Get
        End Property
        
        Public ReadOnly Property RevisoNomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRevisoNome
            End Get
        End Property
        
        Public ReadOnly Property CodAnaRevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaRev
            End Get
        End Property
        
        Public ReadOnly Property SegreCognomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSegreCognome
            End Get
        End Property
        
        Public ReadOnly Property SegreNomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSegreNome
            End Get
        End Property
        
        ''' <summary>
        ''' ModalitaColumn returns a Short column.
        ''' </summary>
        Public ReadOnly Property ModalitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcModalita
            End Get
        End Property
        
        Public ReadOnly Property CodUfficioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodUfficio
            End Get
        End Property
        
        Public ReadOnly Property SubCodUfficioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSubCodUfficio
            End Get
        End Property
        
        Public ReadOnly Property DesUfficioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesUfficio
            End Get
        End Property
        
        Public ReadOnly Property CodPro2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodPro2
            End Get
        End Property
        
        Public ReadOnly Property DesPro2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesPro2
            End Get
        End Property
        
        Public ReadOnly Property NumRea2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumRea2
            End Get
        End Property
        
        ''' <summary>
        ''' AutorizzazioneColumn returns the 80-character column, the widest String in the table.
        ''' </summary>
        Public ReadOnly Property AutorizzazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAutorizzazione
            End Get
        End Property
        
        Public ReadOnly Property DataSottAllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataSottAll
            End Get
        End Property
        
        Public ReadOnly Property CodComSottAllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComSottAll
            End Get
        End Property
        
        Public ReadOnly Property ComSottAllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComSottAll
            End Get
        End Property
        
        Public ReadOnly Property DataRegVerbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataRegVerb
            End Get
        End Property
        
        Public ReadOnly Property NumRegVerbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumRegVerb
            End Get
        End Property
        
        Public ReadOnly Property CodicePraticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodicePratica
            End Get
        End Property
        
        ''' <summary>
        ''' PagineNIColumn returns a Long (Int64) column.
        ''' </summary>
        Public ReadOnly Property PagineNIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPagineNI
            End Get
        End Property
        
        Public ReadOnly Property CognPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresDir
            End Get
        End Property
        
        Public ReadOnly Property NomePresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresDir
            End Get
        End Property
        
        ''' <summary>
        ''' The Prof columns describe one separate person with a fuller set than the other roles:
        ''' ProfCognome, ProfNome, ProfCF, ProfQualifica, ProfCodAnaInt, the address columns
        ''' ProfCodComFis/ProfComFis/ProfProFis/ProfIndFis/ProfCapFis, ProfPreTel/ProfNumTel,
        ''' ProfTelefono and ProfEMail. This is the only role whose address and contact columns sit
        ''' alongside bridator name.
        ''' </summary>
        Public ReadOnly Property ProfCognomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCognome
            End Get
        End Property
        
        Public ReadOnly Property ProfNomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfNome
            End Get
        End Property
        
        Public ReadOnly Property ProfCFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCF
            End Get
        End Property
        
        ''' <summary>
        ''' ProfQualificaColumn returns a Short, unlike QualificaColumn, which returns a
        ''' 50-character String.
        ''' </summary>
        Public ReadOnly Property ProfQualificaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfQualifica
            End Get
        End Property
        
        Public ReadOnly Property NumeroAlboColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumeroAlbo
            End Get
        End Property
        
        Public ReadOnly Property SiglaProvinciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaProvincia
            End Get
        End Property
        
        Public ReadOnly Property DesProvinciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesProvincia
            End Get
        End Property
        
        Public ReadOnly Property CognPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognPresDel
            End Get
        End Property
        
        Public ReadOnly Property NomePresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomePresDel
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesNIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesNI
            End Get
        End Property
        
        Public ReadOnly Property DichConfCodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfCod
            End Get
        End Property
        
        ''' <summary>
        ''' DichConfNPag has no two-letter suffix, while bridator siblings DichConfVANPag, DichConfXXNPag
        ''' and DichConfAANPag put the suffix between "DichConf" and "NPag". The suffix goes in the
        ''' middle of the name, not at the end.
        ''' </summary>
        Public ReadOnly Property DichConfNPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfNPag
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesVA
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesAAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesAA
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesAIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesAI
            End Get
        End Property
        
        Public ReadOnly Property ConformitaDesXXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConformitaDesXX
            End Get
        End Property
        
        Public ReadOnly Property DenGruppoSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenGruppoSoc
            End Get
        End Property
        
        Public ReadOnly Property Filler15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller15
            End Get
        End Property
        
        Public ReadOnly Property Filler16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller16
            End Get
        End Property
        
        Public ReadOnly Property Filler17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller17
            End Get
        End Property
        
        Public ReadOnly Property Filler18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller18
            End Get
        End Property
        
        Public ReadOnly Property Filler19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller19
            End Get
        End Property
        
        Public ReadOnly Property Filler20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller20
            End Get
        End Property
        
        Public ReadOnly Property Filler21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller21
            End Get
        End Property
        
        ''' <summary>
        ''' The Escludi_ getters return one-character String columns.
        ''' </summary>
        Public ReadOnly Property Escludi_NIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_NI
            End Get
        End Property
        
        Public ReadOnly Property Escludi_VAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_VA
            End Get
        End Property
        
        Public ReadOnly Property Escludi_VPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_VP
            End Get
        End Property
        
        Public ReadOnly Property Escludi_AAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_AA
            End Get
        End Property
        
        Public ReadOnly Property Escludi_AIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludi_AI
            End Get
        End Property
        
        ''' <summary>
        ''' DataApproBilColumn returns an 8-character String, not a DateTime column.
        ''' </summary>
        Public ReadOnly Property DataApproBilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataApproBil
            End Get
        End Property
        
        Public ReadOnly Property QualificaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQualifica
            End Get
        End Property
        
        Public ReadOnly Property Filler22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller22
            End Get
        End Property
        
        Public ReadOnly Property CodiceValutaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodiceValuta
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CognColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property NomeColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property AziendaDiProvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAziendaDiProva
            End Get
        End Property
        
        ''' <summary>
        ''' The FirmaPDFLiqui getters use two-digit indexes, unlike the ColleLiqui getters.
        ''' </summary>
        Public ReadOnly Property FirmaPDFLiqui01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui01
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui02
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui03
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui04
            End Get
        End Property
        
        Public ReadOnly Property FirmaPDFLiqui05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFirmaPDFLiqui05
            End Get
        End Property
        
        Public ReadOnly Property DichConfVANPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfVANPag
            End Get
        End Property
        
        Public ReadOnly Property DichConfXXNPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfXXNPag
            End Get
        End Property
        
        Public ReadOnly Property DichConfAANPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichConfAANPag
            End Get
        End Property
        
        Public ReadOnly Property Var_DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data
            End Get
        End Property
        
        Public ReadOnly Property Var_OraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp
            End Get
        End Property
        
        ''' <summary>
        ''' ID_PosizioneColumn returns a Long column that is not auto-incremented.
        ''' </summary>
        Public ReadOnly Property ID_PosizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcID_Posizione
            End Get
        End Property
        
        Public ReadOnly Property ProfCodAnaIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCodAnaInt
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmm
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmm
            End Get
        End Property
        
        Public ReadOnly Property ComAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmm
            End Get
        End Property
        
        Public ReadOnly Property DatNasLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasLiq
            End Get
        End Property
        
        Public ReadOnly Property CodComLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComLiq
            End Get
        End Property
        
        Public ReadOnly Property ComLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComLiq
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property DatNasColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodComColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property ComColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComColleLiqui5
            End Get
        End Property
        
        ''' <summary>
        ''' DatNasPreColumn returns the one birth-date column whose role part is spelled "Pre".
        ''' </summary>
        Public ReadOnly Property DatNasPreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasPre
            End Get
        End Property
        
        Public ReadOnly Property CodComPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComPres
            End Get
        End Property
        
        Public ReadOnly Property ComPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComPres
            End Get
        End Property
        
        ''' <summary>
        ''' The AmmDel triple here is spelled DatNasAmmDel, CodComAmmDel and ComAmmDel, whereas the
        ''' same role's name columns above use AmmiDel (CognAmmiDel, NomeAmmiDel, CodAnaAmmiDel).
        ''' Name-based code has to keep both spellings. AmmiDis, by contrast, keeps "Ammi" in bridator
        ''' triple.
        ''' </summary>
        Public ReadOnly Property DatNasAmmDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmDel
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmDel
            End Get
        End Property
        
        Public ReadOnly Property ComAmmDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmDel
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property DatNasAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CodComAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property ComAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property DatNasPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasPresDir
            End Get
        End Property
        
        Public ReadOnly Property CodComPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComPresDir
            End Get
        End Property
        
        Public ReadOnly Property ComPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComPresDir
            End Get
        End Property
        
        Public ReadOnly Property DatNasPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasPresDual
            End Get
        End Property
        
        Public ReadOnly Property CodComPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComPresDual
            End Get
        End Property
        
        Public ReadOnly Property ComPresDualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComPresDual
            End Get
        End Property
        
        Public ReadOnly Property ProfCodComFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCodComFis
            End Get
        End Property
        
        Public ReadOnly Property ProfComFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfComFis
            End Get
        End Property
        
        Public ReadOnly Property ProfProFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfProFis
            End Get
        End Property
        
        Public ReadOnly Property ProfIndFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfIndFis
            End Get
        End Property
        
        Public ReadOnly Property ProfCapFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfCapFis
            End Get
        End Property
        
        Public ReadOnly Property ProfPreTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfPreTel
            End Get
        End Property
        
        Public ReadOnly Property ProfNumTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfNumTel
            End Get
        End Property
        
        Public ReadOnly Property ProfEMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfEMail
            End Get
        End Property
        
        ''' <summary>
        ''' Sys_IdentityColumn returns the auto-increment column. Its AutoIncrementSeed and
        ''' AutoIncrementStep are 1.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefono
            End Get
        End Property
        
        Public ReadOnly Property ProfTelefonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProfTelefono
            End Get
        End Property
        
        ''' <summary>
        ''' CodFisAmmColumn starts the eight-column Amm residence group.
        ''' </summary>
        Public ReadOnly Property CodFisAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmm
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmm
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmm
            End Get
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Periodo
    Inherits DataSetBase
    Partial Public Class _BIL_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' TipoDich reads and writes a Short. The getter hands the current cell and column name to
        ''' GetFieldShort; the setter validates the value first.
        ''' </summary>
        Public Property TipoDich() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoDichColumn), Me.dtBIL_001.TipoDichColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' value.ToString is searched for inside "0|1|2|3|4|5". A value of 3 gives "3",
                ' which is found, so SetField runs. A value of 7 gives "7" and 12 gives "12";
                ' neither appears, so neither is written. A negative value such as -1 gives "-1",
                ' which is also not found.
                If Not "0|1|2|3|4|5".Contains(value.ToString) Then
                    ' A rejected value only raises a modal message box, which blocks until a user
                    ' closes it. The column keeps bridator previous value and no exception reaches the
                    ' caller, so the caller cannot tell from the setter whether the write
                    ' happened.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich della tabella BIL_001", value.ToString))
                Else
                    ' Only reached for 0 to 5. The value is passed to SetField with the column
                    ' name, and SetField decides how it is stored.
                    Me.SetField(Me(Me.dtBIL_001.TipoDichColumn), value, Me.dtBIL_001.TipoDichColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' TipoDichIrap has no range check. Any Short reaches SetField.
        ''' </summary>
        Public Property TipoDichIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoDichIrapColumn), Me.dtBIL_001.TipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.TipoDichIrapColumn), value, Me.dtBIL_001.TipoDichIrapColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TipoDichCNM is a plain Short property with no range check.
        ''' </summary>
        Public Property TipoDichCNM() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoDichCNMColumn), Me.dtBIL_001.TipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.TipoDichCNMColumn), value, Me.dtBIL_001.TipoDichCNMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TipoDichSemp770 is a plain Short property with no range check.
        ''' </summary>
        Public Property TipoDichSemp770() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoDichSemp770Column), Me.dtBIL_001.TipoDichSemp770Column.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.TipoDichSemp770Column), value, Me.dtBIL_001.TipoDichSemp770Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CorrIntParz770 is read through GetFieldString. Whatever that helper returns for DBNull
        ''' is what callers see here.
        ''' </summary>
        Public Property CorrIntParz770() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CorrIntParz770Column), Me.dtBIL_001.CorrIntParz770Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CorrIntParz770Column), value, Me.dtBIL_001.CorrIntParz770Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ImpDal is a String property, so callers get text, not a number.
        ''' </summary>
        Public Property ImpDal() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ImpDalColumn), Me.dtBIL_001.ImpDalColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ImpDalColumn), value, Me.dtBIL_001.ImpDalColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ImpAl is a String property. Nothing here compares it with ImpDal.
        ''' </summary>
        Public Property ImpAl() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ImpAlColumn), Me.dtBIL_001.ImpAlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ImpAlColumn), value, Me.dtBIL_001.ImpAlColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Simulazione is a String property over a "PK"-marked column.
        ''' </summary>
        Public Property Simulazione() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SimulazioneColumn), Me.dtBIL_001.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SimulazioneColumn), value, Me.dtBIL_001.SimulazioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PrgTipoDichCNM is a Short property read through GetFieldShort.
        ''' </summary>
        Public Property PrgTipoDichCNM() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.PrgTipoDichCNMColumn), Me.dtBIL_001.PrgTipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.PrgTipoDichCNMColumn), value, Me.dtBIL_001.PrgTipoDichCNMColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.PrgTipoDichIrapColumn), Me.dtBIL_001.PrgTipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.PrgTipoDichIrapColumn), value, Me.dtBIL_001.PrgTipoDichIrapColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichRed() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.PrgTipoDichRedColumn), Me.dtBIL_001.PrgTipoDichRedColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_001.PrgTipoDichRedColumn), value, Me.dtBIL_001.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatVarOmn is a String property over the 8-character column.
        ''' </summary>
        Public Property DatVarOmn() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatVarOmnColumn), Me.dtBIL_001.DatVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DatVarOmnColumn), value, Me.dtBIL_001.DatVarOmnColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarOmn() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.OraVarOmnColumn), Me.dtBIL_001.OraVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.OraVarOmnColumn), value, Me.dtBIL_001.OraVarOmnColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodAnag is a String property over the last "PK"-marked column.
        ''' </summary>
        Public Property CodAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodAnagColumn), Me.dtBIL_001.CodAnagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnagColumn), value, Me.dtBIL_001.CodAnagColumn.ColumnName)
            End Set
        End Property

        Public Property NoGestAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NoGestAnagColumn), Me.dtBIL_001.NoGestAnagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NoGestAnagColumn), value, Me.dtBIL_001.NoGestAnagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodComLeg and the Leg properties below are independent String accessors.
        ''' </summary>
        Public Property CodComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComLegColumn), Me.dtBIL_001.CodComLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodComLegColumn), value, Me.dtBIL_001.CodComLegColumn.ColumnName)
            End Set
        End Property

        Public Property ComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComLegColumn), Me.dtBIL_001.ComLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ComLegColumn), value, Me.dtBIL_001.ComLegColumn.ColumnName)
            End Set
        End Property

        Public Property ProLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProLegColumn), Me.dtBIL_001.ProLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ProLegColumn), value, Me.dtBIL_001.ProLegColumn.ColumnName)
            End Set
        End Property

        Public Property IndLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.IndLegColumn), Me.dtBIL_001.IndLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.IndLegColumn), value, Me.dtBIL_001.IndLegColumn.ColumnName)
            End Set
        End Property

        Public Property CapLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CapLegColumn), Me.dtBIL_001.CapLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CapLegColumn), value, Me.dtBIL_001.CapLegColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PreTel and NumTel are separate properties. Setting one leaves the other unchanged.
        ''' </summary>
        Public Property PreTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.PreTelColumn), Me.dtBIL_001.PreTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.PreTelColumn), value, Me.dtBIL_001.PreTelColumn.ColumnName)
            End Set
        End Property

        Public Property NumTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumTelColumn), Me.dtBIL_001.NumTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumTelColumn), value, Me.dtBIL_001.NumTelColumn.ColumnName)
            End Set
        End Property

        Public Property CodPro1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodPro1Column), Me.dtBIL_001.CodPro1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodPro1Column), value, Me.dtBIL_001.CodPro1Column.ColumnName)
            End Set
        End Property

        Public Property DesPro1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DesPro1Column), Me.dtBIL_001.DesPro1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DesPro1Column), value, Me.dtBIL_001.DesPro1Column.ColumnName)
            End Set
        End Property

        Public Property NumRea1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumRea1Column), Me.dtBIL_001.NumRea1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumRea1Column), value, Me.dtBIL_001.NumRea1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter passes False as the last argument of GetFieldDec. It is the
        ''' same call as CapSocEuro(False).
        ''' </summary>
        Public Property CapSocEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.CapSocEuroColumn), Me.dtBIL_001.CapSocEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' SetField receives a Decimal, matching the column type, so no narrowing happens
                ' in this property.
                Me.SetField(Me(Me.dtBIL_001.CapSocEuroColumn), value, Me.dtBIL_001.CapSocEuroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB allows a property with a parameter list to sit beside the parameterless one. This
        ''' read-only form forwards bolNegative unchanged to GetFieldDec.
        ''' </summary>
        Public ReadOnly Property CapSocEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.CapSocEuroColumn), Me.dtBIL_001.CapSocEuroColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NumAzioni follows the same pair of forms as CapSocEuro: the plain getter passes False.
        ''' </summary>
        Public Property NumAzioni() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.NumAzioniColumn), Me.dtBIL_001.NumAzioniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_001.NumAzioniColumn), value, Me.dtBIL_001.NumAzioniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload passes the caller's Boolean straight to GetFieldDec.
        ''' </summary>
        Public ReadOnly Property NumAzioni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.NumAzioniColumn), Me.dtBIL_001.NumAzioniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SotCapitale() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SotCapitaleColumn), Me.dtBIL_001.SotCapitaleColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SotCapitaleColumn), value, Me.dtBIL_001.SotCapitaleColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CapVersEuro follows the same two forms as CapSocEuro and NumAzioni.
        ''' </summary>
        Public Property CapVersEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.CapVersEuroColumn), Me.dtBIL_001.CapVersEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_001.CapVersEuroColumn), value, Me.dtBIL_001.CapVersEuroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload forwards bolNegative to GetFieldDec for CapVersEuro.
        ''' </summary>
        Public ReadOnly Property CapVersEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_001.CapVersEuroColumn), Me.dtBIL_001.CapVersEuroColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ComCamCom is a String property over the 32-character column.
        ''' </summary>
        Public Property ComCamCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComCamComColumn), Me.dtBIL_001.ComCamComColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ComCamComColumn), value, Me.dtBIL_001.ComCamComColumn.ColumnName)
            End Set
        End Property

        Public Property NomeTrib() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomeTribColumn), Me.dtBIL_001.NomeTribColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeTribColumn), value, Me.dtBIL_001.NomeTribColumn.ColumnName)
            End Set
        End Property

        Public Property QuotaBorsa() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.QuotaBorsaColumn), Me.dtBIL_001.QuotaBorsaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.QuotaBorsaColumn), value, Me.dtBIL_001.QuotaBorsaColumn.ColumnName)
            End Set
        End Property

        Public Property AlboCooperativo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.AlboCooperativoColumn), Me.dtBIL_001.AlboCooperativoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.AlboCooperativoColumn), value, Me.dtBIL_001.AlboCooperativoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' SocDir is the last property of this group. Every property here reads through a
        ''' GetField... helper and writes through SetField.
        ''' </summary>
        Public Property SocDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SocDirColumn), Me.dtBIL_001.SocDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SocDirColumn), value, Me.dtBIL_001.SocDirColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class dsTraBIL_Periodo
    Inherits DataSetBase

    Partial Public Class _BIL_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' In this block GetFieldString is called without Me and SetField with Me. Both resolve to
        ''' the same inherited members, so the two spellings behave the same.
        ''' </summary>
        Public Property DichConfCod() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DichConfCodColumn), Me.dtBIL_001.DichConfCodColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DichConfCodColumn), Value, Me.dtBIL_001.DichConfCodColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' DichConfNPag is a plain String accessor over its one-character column.
        ''' </summary>
        Public Property DichConfNPag() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DichConfNPagColumn), Me.dtBIL_001.DichConfNPagColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DichConfNPagColumn), Value, Me.dtBIL_001.DichConfNPagColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' ConformitaDesVA is a String property over a 60-character column.
        ''' </summary>
        Public Property ConformitaDesVA() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ConformitaDesVAColumn), Me.dtBIL_001.ConformitaDesVAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesVAColumn), Value, Me.dtBIL_001.ConformitaDesVAColumn.ColumnName)
            End Set
        End Property
        Public Property ConformitaDesAA() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ConformitaDesAAColumn), Me.dtBIL_001.ConformitaDesAAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesAAColumn), Value, Me.dtBIL_001.ConformitaDesAAColumn.ColumnName)
            End Set
        End Property
        Public Property ConformitaDesAI() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ConformitaDesAIColumn), Me.dtBIL_001.ConformitaDesAIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesAIColumn), Value, Me.dtBIL_001.ConformitaDesAIColumn.ColumnName)
            End Set
        End Property
        Public Property ConformitaDesXX() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ConformitaDesXXColumn), Me.dtBIL_001.ConformitaDesXXColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesXXColumn), Value, Me.dtBIL_001.ConformitaDesXXColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' DenGruppoSoc is a String property over a 60-character column.
        ''' </summary>
        Public Property DenGruppoSoc() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DenGruppoSocColumn), Me.dtBIL_001.DenGruppoSocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DenGruppoSocColumn), Value, Me.dtBIL_001.DenGruppoSocColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Filler15 to Filler20 are String properties, each over its own 12-character column.
        ''' </summary>
        Public Property Filler15() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler15Column), Me.dtBIL_001.Filler15Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler15Column), Value, Me.dtBIL_001.Filler15Column.ColumnName)
            End Set
        End Property
        Public Property Filler16() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler16Column), Me.dtBIL_001.Filler16Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler16Column), Value, Me.dtBIL_001.Filler16Column.ColumnName)
            End Set
        End Property
        Public Property Filler17() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler17Column), Me.dtBIL_001.Filler17Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler17Column), Value, Me.dtBIL_001.Filler17Column.ColumnName)
            End Set
        End Property
        Public Property Filler18() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler18Column), Me.dtBIL_001.Filler18Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler18Column), Value, Me.dtBIL_001.Filler18Column.ColumnName)
            End Set
        End Property
        Public Property Filler19() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler19Column), Me.dtBIL_001.Filler19Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler19Column), Value, Me.dtBIL_001.Filler19Column.ColumnName)
            End Set
        End Property
        Public Property Filler20() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler20Column), Me.dtBIL_001.Filler20Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler20Column), Value, Me.dtBIL_001.Filler20Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Filler21 is the only numeric field of this row. It reads through GetFieldShort and
        ''' passes a Short to SetField. If bridator column type changes, the property type, the getter
        ''' helper and the setter argument must change together.
        ''' </summary>
        Public Property Filler21() As Short
            Get
                ' GetFieldShort is used here because the column is Short, unlike the String
                ' fillers around it.
                Return GetFieldShort(Me(Me.dtBIL_001.Filler21Column), Me.dtBIL_001.Filler21Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_001.Filler21Column), Value, Me.dtBIL_001.Filler21Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Escludi_NI and the other Escludi_ properties read and write one-character Strings.
        ''' </summary>
        Public Property Escludi_NI() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_NIColumn), Me.dtBIL_001.Escludi_NIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_NIColumn), Value, Me.dtBIL_001.Escludi_NIColumn.ColumnName)
            End Set
        End Property
        Public Property Escludi_VA() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_VAColumn), Me.dtBIL_001.Escludi_VAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_VAColumn), Value, Me.dtBIL_001.Escludi_VAColumn.ColumnName)
            End Set
        End Property
        Public Property Escludi_VP() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_VPColumn), Me.dtBIL_001.Escludi_VPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_VPColumn), Value, Me.dtBIL_001.Escludi_VPColumn.ColumnName)
            End Set
        End Property
        Public Property Escludi_AA() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_AAColumn), Me.dtBIL_001.Escludi_AAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_AAColumn), Value, Me.dtBIL_001.Escludi_AAColumn.ColumnName)
            End Set
        End Property
        Public Property Escludi_AI() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Escludi_AIColumn), Me.dtBIL_001.Escludi_AIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Escludi_AIColumn), Value, Me.dtBIL_001.Escludi_AIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' DataApproBil returns the stored text as it is. No date conversion happens here.
        ''' </summary>
        Public Property DataApproBil() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DataApproBilColumn), Me.dtBIL_001.DataApproBilColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DataApproBilColumn), Value, Me.dtBIL_001.DataApproBilColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Qualifica is a String property. It is unrelated to the Short ProfQualifica column.
        ''' </summary>
        Public Property Qualifica() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.QualificaColumn), Me.dtBIL_001.QualificaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.QualificaColumn), Value, Me.dtBIL_001.QualificaColumn.ColumnName)
            End Set
        End Property
        Public Property Filler22() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.Filler22Column), Me.dtBIL_001.Filler22Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler22Column), Value, Me.dtBIL_001.Filler22Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The currency code is an unchecked String as well. Bridator length and allowed values are not
        ''' validated in this row.
        ''' </summary>
        Public Property CodiceValuta() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodiceValutaColumn), Me.dtBIL_001.CodiceValutaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodiceValutaColumn), Value, Me.dtBIL_001.CodiceValutaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Liquidator data is laid out as numbered groups of columns in the same row, one group per
        ''' digit. The number of liquidators a record can hold is therefore fixed by the column set,
        ''' and each group must be filled through bridator own properties.
        ''' </summary>
        Public Property CognColleLiqui1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui1Column), Me.dtBIL_001.CognColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui1Column), Value, Me.dtBIL_001.CognColleLiqui1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' NomeColleLiqui1 belongs to slot 1. Each slot's name and code are separate properties.
        ''' </summary>
        Public Property NomeColleLiqui1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui1Column), Me.dtBIL_001.NomeColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeColleLiqui1Column), Value, Me.dtBIL_001.NomeColleLiqui1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CodAnaColleLiqui1 reads the 12-character code for slot 1.
        ''' </summary>
        Public Property CodAnaColleLiqui1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui1Column), Me.dtBIL_001.CodAnaColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui1Column), Value, Me.dtBIL_001.CodAnaColleLiqui1Column.ColumnName)
            End Set
        End Property
        Public Property CognColleLiqui2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui2Column), Me.dtBIL_001.CognColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui2Column), Value, Me.dtBIL_001.CognColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property NomeColleLiqui2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui2Column), Me.dtBIL_001.NomeColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeColleLiqui2Column), Value, Me.dtBIL_001.NomeColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property CodAnaColleLiqui2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui2Column), Me.dtBIL_001.CodAnaColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui2Column), Value, Me.dtBIL_001.CodAnaColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property CognColleLiqui3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui3Column), Me.dtBIL_001.CognColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui3Column), Value, Me.dtBIL_001.CognColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property NomeColleLiqui3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui3Column), Me.dtBIL_001.NomeColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeColleLiqui3Column), Value, Me.dtBIL_001.NomeColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property CodAnaColleLiqui3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui3Column), Me.dtBIL_001.CodAnaColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui3Column), Value, Me.dtBIL_001.CodAnaColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property CognColleLiqui4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui4Column), Me.dtBIL_001.CognColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui4Column), Value, Me.dtBIL_001.CognColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property NomeColleLiqui4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui4Column), Me.dtBIL_001.NomeColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeColleLiqui4Column), Value, Me.dtBIL_001.NomeColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property CodAnaColleLiqui4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui4Column), Me.dtBIL_001.CodAnaColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui4Column), Value, Me.dtBIL_001.CodAnaColleLiqui4Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CognColleLiqui5 is the last slot. A sixth slot would need new columns first.
        ''' </summary>
        Public Property CognColleLiqui5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CognColleLiqui5Column), Me.dtBIL_001.CognColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognColleLiqui5Column), Value, Me.dtBIL_001.CognColleLiqui5Column.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' In this block SetField is called without Me or MyBase. It still resolves to the
        ''' inherited DataRowBase member.
        ''' </summary>
        Public Property DatNasColleLiqui5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasColleLiqui5Column), Me.dtBIL_001.DatNasColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasColleLiqui5Column), Value, Me.dtBIL_001.DatNasColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property CodComColleLiqui5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComColleLiqui5Column), Me.dtBIL_001.CodComColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComColleLiqui5Column), Value, Me.dtBIL_001.CodComColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property ComColleLiqui5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComColleLiqui5Column), Me.dtBIL_001.ComColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComColleLiqui5Column), Value, Me.dtBIL_001.ComColleLiqui5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The property name DatNasPre matches its column name exactly, so the "Pre" spelling
        ''' carries through to the row API.
        ''' </summary>
        Public Property DatNasPre() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasPreColumn), Me.dtBIL_001.DatNasPreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasPreColumn), Value, Me.dtBIL_001.DatNasPreColumn.ColumnName)
            End Set
        End Property

        Public Property CodComPres() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComPresColumn), Me.dtBIL_001.CodComPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComPresColumn), Value, Me.dtBIL_001.CodComPresColumn.ColumnName)
            End Set
        End Property

        Public Property ComPres() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComPresColumn), Me.dtBIL_001.ComPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComPresColumn), Value, Me.dtBIL_001.ComPresColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatNasAmmDel uses the "AmmDel" spelling of its column.
        ''' </summary>
        Public Property DatNasAmmDel() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmDelColumn), Me.dtBIL_001.DatNasAmmDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmDelColumn), Value, Me.dtBIL_001.DatNasAmmDelColumn.ColumnName)
            End Set
        End Property

        Public Property CodComAmmDel() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmDelColumn), Me.dtBIL_001.CodComAmmDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmDelColumn), Value, Me.dtBIL_001.CodComAmmDelColumn.ColumnName)
            End Set
        End Property

        Public Property ComAmmDel() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmDelColumn), Me.dtBIL_001.ComAmmDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmDelColumn), Value, Me.dtBIL_001.ComAmmDelColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatNasAmmiDis keeps "Ammi" like the rest of the AmmiDis columns.
        ''' </summary>
        Public Property DatNasAmmiDis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiDisColumn), Me.dtBIL_001.DatNasAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiDisColumn), Value, Me.dtBIL_001.DatNasAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiDis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiDisColumn), Me.dtBIL_001.CodComAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiDisColumn), Value, Me.dtBIL_001.CodComAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property ComAmmiDis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiDisColumn), Me.dtBIL_001.ComAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiDisColumn), Value, Me.dtBIL_001.ComAmmiDisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' There are five fixed numbered slots, 1 through 5, each with bridator own three columns.
        ''' Adding a sixth person needs new columns in the table, not just a new accessor.
        ''' </summary>
        Public Property DatNasAmmiCon1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon1Column), Me.dtBIL_001.DatNasAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon1Column), Value, Me.dtBIL_001.DatNasAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon1Column), Me.dtBIL_001.CodComAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon1Column), Value, Me.dtBIL_001.CodComAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon1Column), Me.dtBIL_001.ComAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon1Column), Value, Me.dtBIL_001.ComAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property DatNasAmmiCon2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon2Column), Me.dtBIL_001.DatNasAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon2Column), Value, Me.dtBIL_001.DatNasAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon2Column), Me.dtBIL_001.CodComAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon2Column), Value, Me.dtBIL_001.CodComAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon2Column), Me.dtBIL_001.ComAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon2Column), Value, Me.dtBIL_001.ComAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property DatNasAmmiCon3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon3Column), Me.dtBIL_001.DatNasAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon3Column), Value, Me.dtBIL_001.DatNasAmmiCon3Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon3Column), Me.dtBIL_001.CodComAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon3Column), Value, Me.dtBIL_001.CodComAmmiCon3Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon3Column), Me.dtBIL_001.ComAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon3Column), Value, Me.dtBIL_001.ComAmmiCon3Column.ColumnName)
            End Set
        End Property

        Public Property DatNasAmmiCon4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon4Column), Me.dtBIL_001.DatNasAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon4Column), Value, Me.dtBIL_001.DatNasAmmiCon4Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon4Column), Me.dtBIL_001.CodComAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon4Column), Value, Me.dtBIL_001.CodComAmmiCon4Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon4Column), Me.dtBIL_001.ComAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon4Column), Value, Me.dtBIL_001.ComAmmiCon4Column.ColumnName)
            End Set
        End Property

        Public Property DatNasAmmiCon5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon5Column), Me.dtBIL_001.DatNasAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon5Column), Value, Me.dtBIL_001.DatNasAmmiCon5Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon5Column), Me.dtBIL_001.CodComAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon5Column), Value, Me.dtBIL_001.CodComAmmiCon5Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon5Column), Me.dtBIL_001.ComAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon5Column), Value, Me.dtBIL_001.ComAmmiCon5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatNasPresDir starts the PresDir birth triple.
        ''' </summary>
        Public Property DatNasPresDir() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasPresDirColumn), Me.dtBIL_001.DatNasPresDirColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasPresDirColumn), Value, Me.dtBIL_001.DatNasPresDirColumn.ColumnName)
            End Set
        End Property

        Public Property CodComPresDir() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComPresDirColumn), Me.dtBIL_001.CodComPresDirColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComPresDirColumn), Value, Me.dtBIL_001.CodComPresDirColumn.ColumnName)
            End Set
        End Property

        Public Property ComPresDir() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComPresDirColumn), Me.dtBIL_001.ComPresDirColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComPresDirColumn), Value, Me.dtBIL_001.ComPresDirColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatNasPresDual starts the PresDual birth triple.
        ''' </summary>
        Public Property DatNasPresDual() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasPresDualColumn), Me.dtBIL_001.DatNasPresDualColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasPresDualColumn), Value, Me.dtBIL_001.DatNasPresDualColumn.ColumnName)
            End Set
        End Property

        Public Property CodComPresDual() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComPresDualColumn), Me.dtBIL_001.CodComPresDualColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComPresDualColumn), Value, Me.dtBIL_001.CodComPresDualColumn.ColumnName)
            End Set
        End Property

        Public Property ComPresDual() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComPresDualColumn), Me.dtBIL_001.ComPresDualColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComPresDualColumn), Value, Me.dtBIL_001.ComPresDualColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ProfCodComFis reads the 4-character code column for the Prof address.
        ''' </summary>
        Public Property ProfCodComFis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ProfCodComFisColumn), Me.dtBIL_001.ProfCodComFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ProfCodComFisColumn), Value, Me.dtBIL_001.ProfCodComFisColumn.ColumnName)
            End Set
        End Property

        Public Property ProfComFis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ProfComFisColumn), Me.dtBIL_001.ProfComFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ProfComFisColumn), Value, Me.dtBIL_001.ProfComFisColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' From here each property copies the cell into a local, works on the local, and assigns it
        ''' back to the cell.
        ''' </summary>
        Public Property ProfProFis() As String
            Get
                ' _val holds the cell's current value. Reading a deleted row's current value
                ' throws at this line.
                Dim _val As Object = Me(Me.dtBIL_001.ProfProFisColumn)
                ' The conversion works on the local copy and returns the String handed back to the
                ' caller.
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfProFisColumn.ColumnName)
                ' The getter writes _val back to the same cell. A read therefore goes through the
                ' row's assignment path, and whatever the helper left in _val is stored.
                Me(Me.dtBIL_001.ProfProFisColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                ' The setter starts from the current cell value, so SetField sees both the old
                ' value in _val and the new Value.
                Dim _val As Object = Me(Me.dtBIL_001.ProfProFisColumn)
                ' SetField gets the local, the new value and the column name. The code assumes any
                ' change it makes reaches _val.
                Me.SetField(_val, Value, Me.dtBIL_001.ProfProFisColumn.ColumnName)
                ' The write-back is what stores the result. Without it, a change SetField made to
                ' _val would be lost when the setter returns.
                Me(Me.dtBIL_001.ProfProFisColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' ProfIndFis uses the same copy, convert and write-back steps over the 30-character
        ''' column.
        ''' </summary>
        Public Property ProfIndFis() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfIndFisColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfIndFisColumn.ColumnName)
                Me(Me.dtBIL_001.ProfIndFisColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfIndFisColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfIndFisColumn.ColumnName)
                Me(Me.dtBIL_001.ProfIndFisColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' ProfCapFis uses the same steps over the 5-character column.
        ''' </summary>
        Public Property ProfCapFis() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfCapFisColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfCapFisColumn.ColumnName)
                Me(Me.dtBIL_001.ProfCapFisColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfCapFisColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfCapFisColumn.ColumnName)
                Me(Me.dtBIL_001.ProfCapFisColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' ProfPreTel uses the same steps. It does not touch ProfNumTel or ProfTelefono.
        ''' </summary>
        Public Property ProfPreTel() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfPreTelColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfPreTelColumn.ColumnName)
                Me(Me.dtBIL_001.ProfPreTelColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfPreTelColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfPreTelColumn.ColumnName)
                Me(Me.dtBIL_001.ProfPreTelColumn) = _val
            End Set
        End Property

        Public Property ProfNumTel() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfNumTelColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfNumTelColumn.ColumnName)
                Me(Me.dtBIL_001.ProfNumTelColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfNumTelColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfNumTelColumn.ColumnName)
                Me(Me.dtBIL_001.ProfNumTelColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' ProfEMail uses the same steps over the 50-character column.
        ''' </summary>
        Public Property ProfEMail() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfEMailColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfEMailColumn.ColumnName)
                Me(Me.dtBIL_001.ProfEMailColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfEMailColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfEMailColumn.ColumnName)
                Me(Me.dtBIL_001.ProfEMailColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Sys_Identity is read through GetFieldInt because the column is Integer.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Dim _val As Object = Me(Me.dtBIL_001.Sys_IdentityColumn)
                Dim _retVal As Integer = Me.GetFieldInt(_val, Me.dtBIL_001.Sys_IdentityColumn.ColumnName)
                ' The identity cell is assigned back on every read, as in the String properties
                ' above.
                Me(Me.dtBIL_001.Sys_IdentityColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As Integer)
                ' An auto-increment column still accepts explicit values, so this setter can
                ' overwrite the number NewRow assigned. In this table only KeyDic is under a
                ' unique constraint, so a repeated Sys_Identity is not refused here.
                Dim _val As Object = Me(Me.dtBIL_001.Sys_IdentityColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.Sys_IdentityColumn.ColumnName)
                Me(Me.dtBIL_001.Sys_IdentityColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Telefono is bridator own column, distinct from ProfTelefono, ProfPreTel and ProfNumTel.
        ''' Writing any one of them leaves the others as they were.
        ''' </summary>
        Public Property Telefono() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.TelefonoColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.TelefonoColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' ProfTelefono uses the same copy and write-back steps over its 12-character column.
        ''' </summary>
        Public Property ProfTelefono() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfTelefonoColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfTelefonoColumn.ColumnName)
                Me(Me.dtBIL_001.ProfTelefonoColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfTelefonoColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfTelefonoColumn.ColumnName)
                Me(Me.dtBIL_001.ProfTelefonoColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Start of the group of columns ending in Amm. Each is read and written on bridator own, with
        ''' no cross-field update between them.
        ''' </summary>
        Public Property CodFisAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodFisAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodFisAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CodFisAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodFisAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CodFisAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CodFisAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' CodComResAmm reads the 4-character code column of the Amm residence group.
        ''' </summary>
        Public Property CodComResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodComResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodComResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CodComResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodComResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CodComResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CodComResAmmColumn) = _val
            End Set
        End Property

        Public Property ComResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ComResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ComResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.ComResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ComResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ComResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.ComResAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' PrResAmm covers the 2-character column. The value is not checked against any list.
        ''' </summary>
        Public Property PrResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.PrResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.PrResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.PrResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.PrResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.PrResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.PrResAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' CapResAmm covers the 5-character column. It is text, so leading zeros are kept.
        ''' </summary>
        Public Property CapResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CapResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CapResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CapResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CapResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CapResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CapResAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' IndResAmm covers the 30-character column.
        ''' </summary>
        Public Property IndResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.IndResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.IndResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.IndResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.IndResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.IndResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.IndResAmmColumn) = _val
            End Set
        End Property

        Public Property TelefonoAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.TelefonoAmmColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.TelefonoAmmColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' EMailAmm covers the 50-character column. No address format check happens in this
        ''' property.
        ''' </summary>
        Public Property EMailAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.EMailAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.EMailAmmColumn.ColumnName)
                Me(Me.dtBIL_001.EMailAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.EMailAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.EMailAmmColumn.ColumnName)
                Me(Me.dtBIL_001.EMailAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Start of the group of columns ending in Liq. It mirrors the Amm group field for field,
        ''' but uses bridator own columns.
        ''' </summary>
        Public Property CodFisLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodFisLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodFisLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CodFisLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodFisLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CodFisLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CodFisLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' CodComResLiq repeats the CodComResAmm steps on the Liq column.
        ''' </summary>
        Public Property CodComResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodComResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodComResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CodComResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodComResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CodComResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CodComResLiqColumn) = _val
            End Set
        End Property

        Public Property ComResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ComResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ComResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.ComResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ComResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ComResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.ComResLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' PrResLiq covers its 2-character column.
        ''' </summary>
        Public Property PrResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.PrResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.PrResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.PrResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.PrResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.PrResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.PrResLiqColumn) = _val
            End Set
        End Property

        Public Property CapResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CapResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CapResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CapResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CapResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CapResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CapResLiqColumn) = _val
            End Set
        End Property

        Public Property IndResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.IndResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.IndResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.IndResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.IndResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.IndResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.IndResLiqColumn) = _val
            End Set
        End Property

        Public Property TelefonoLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.TelefonoLiqColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.TelefonoLiqColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' EMailLiq ends the Liq group.
        ''' </summary>
        Public Property EMailLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.EMailLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.EMailLiqColumn.ColumnName)
                Me(Me.dtBIL_001.EMailLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.EMailLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.EMailLiqColumn.ColumnName)
                Me(Me.dtBIL_001.EMailLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Start of the group of columns ending in ColleLiqui1. Each one maps to bridator own column,
        ''' separate from the Liq group.
        ''' </summary>
        Public Property CodFisColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodFisColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodFisColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CodFisColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodFisColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CodFisColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CodFisColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' CodComResColleLiqui1 belongs to slot 1 of the ColleLiqui residence columns.
        ''' </summary>
        Public Property CodComResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodComResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodComResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CodComResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodComResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CodComResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CodComResColleLiqui1Column) = _val
            End Set
        End Property

        Public Property ComResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ComResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ComResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.ComResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ComResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.ComResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.ComResColleLiqui1Column) = _val
            End Set
        End Property

        Public Property PrResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.PrResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.PrResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.PrResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.PrResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.PrResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.PrResColleLiqui1Column) = _val
            End Set
        End Property

        Public Property CapResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CapResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CapResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CapResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CapResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CapResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CapResColleLiqui1Column) = _val
            End Set
        End Property

        Public Property IndResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.IndResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.IndResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.IndResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.IndResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.IndResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.IndResColleLiqui1Column) = _val
            End Set
        End Property

        Public Property TelefonoColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.TelefonoColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.TelefonoColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.TelefonoColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.TelefonoColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' EMailColleLiqui1 ends slot 1.
        ''' </summary>
        Public Property EMailColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.EMailColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.EMailColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.EMailColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.EMailColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.EMailColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.EMailColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' CodFisColleLiqui2 starts slot 2 with the same steps.
        ''' </summary>
        Public Property CodFisColleLiqui2() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodFisColleLiqui2Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodFisColleLiqui2Column.ColumnName)
                Me(Me.dtBIL_001.CodFisColleLiqui2Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodFisColleLiqui2Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CodFisColleLiqui2Column.ColumnName)
                Me(Me.dtBIL_001.CodFisColleLiqui2Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' CodComResColleLiqui2 is the last property in this block. The rest of slot 2 follows the
        ''' same layout.
        ''' </summary>
        Public Property CodComResColleLiqui2() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodComResColleLiqui2Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodComResColleLiqui2Column.ColumnName)
                Me(Me.dtBIL_001.CodComResColleLiqui2Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodComResColleLiqui2Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CodComResColleLiqui2Column.ColumnName)
                Me(Me.dtBIL_001.CodComResColleLiqui2Column) = _val
            End Set
        End Property

    End Class

End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Every property in this row follows one pattern. The getter hands the current cell and
        ''' bridator column name to GetFieldString, and the setter hands the current cell, the new value
        ''' and the column name to SetField. Conversion lives in the base class, so nothing here
        ''' checks length, format or empty values.
        ''' </summary>
        Public Property IndResPres() As String
            Get
                ' MyBase calls the DataRowBase implementation directly. If this row class ever
                ' overrides GetFieldString, these properties still reach the base version, while
                ' the Me.GetFieldString calls in other blocks would reach the override.
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResPresColumn), Me.dtBIL_001.IndResPresColumn.ColumnName)
            End Get
            Set
                ' Set without a parameter list takes the implicit parameter value, whose type is
                ' the property type, String.
                MyBase.SetField(Me(Me.dtBIL_001.IndResPresColumn), value, Me.dtBIL_001.IndResPresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' TelefonoPres covers its own 12-character column and is separate from Telefono.
        ''' </summary>
        Public Property TelefonoPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoPresColumn), Me.dtBIL_001.TelefonoPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoPresColumn), value, Me.dtBIL_001.TelefonoPresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' EMailPres covers its own 50-character column.
        ''' </summary>
        Public Property EMailPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailPresColumn), Me.dtBIL_001.EMailPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailPresColumn), value, Me.dtBIL_001.EMailPresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' From here the same run of fields repeats for each administrator role: AmmiDel, AmmiDis,
        ''' and the two slots AmmiCon1 and AmmiCon2. Each setter touches only bridator own column, so
        ''' filling one role never copies into or clears another.
        ''' </summary>
        Public Property CodFisAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiDelColumn), Me.dtBIL_001.CodFisAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiDelColumn), value, Me.dtBIL_001.CodFisAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResAmmiDel uses the "AmmiDel" spelling, matching its column.
        ''' </summary>
        Public Property CodComResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiDelColumn), Me.dtBIL_001.CodComResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiDelColumn), value, Me.dtBIL_001.CodComResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiDelColumn), Me.dtBIL_001.ComResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiDelColumn), value, Me.dtBIL_001.ComResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiDelColumn), Me.dtBIL_001.PrResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiDelColumn), value, Me.dtBIL_001.PrResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiDelColumn), Me.dtBIL_001.CapResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiDelColumn), value, Me.dtBIL_001.CapResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiDelColumn), Me.dtBIL_001.IndResAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiDelColumn), value, Me.dtBIL_001.IndResAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiDelColumn), Me.dtBIL_001.TelefonoAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiDelColumn), value, Me.dtBIL_001.TelefonoAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiDelColumn), Me.dtBIL_001.EMailAmmiDelColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiDelColumn), value, Me.dtBIL_001.EMailAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodFisAmmiDis starts the AmmiDis residence properties.
        ''' </summary>
        Public Property CodFisAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiDisColumn), Me.dtBIL_001.CodFisAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiDisColumn), value, Me.dtBIL_001.CodFisAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiDisColumn), Me.dtBIL_001.CodComResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiDisColumn), value, Me.dtBIL_001.CodComResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiDisColumn), Me.dtBIL_001.ComResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiDisColumn), value, Me.dtBIL_001.ComResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiDisColumn), Me.dtBIL_001.PrResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiDisColumn), value, Me.dtBIL_001.PrResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiDisColumn), Me.dtBIL_001.CapResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiDisColumn), value, Me.dtBIL_001.CapResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiDisColumn), Me.dtBIL_001.IndResAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiDisColumn), value, Me.dtBIL_001.IndResAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiDisColumn), Me.dtBIL_001.TelefonoAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiDisColumn), value, Me.dtBIL_001.TelefonoAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiDis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiDisColumn), Me.dtBIL_001.EMailAmmiDisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiDisColumn), value, Me.dtBIL_001.EMailAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodFisAmmiCon1 starts slot 1 of the joint residence properties.
        ''' </summary>
        Public Property CodFisAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon1Column), Me.dtBIL_001.CodFisAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon1Column), value, Me.dtBIL_001.CodFisAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon1Column), Me.dtBIL_001.CodComResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon1Column), value, Me.dtBIL_001.CodComResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon1Column), Me.dtBIL_001.ComResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon1Column), value, Me.dtBIL_001.ComResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon1Column), Me.dtBIL_001.PrResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon1Column), value, Me.dtBIL_001.PrResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon1Column), Me.dtBIL_001.CapResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon1Column), value, Me.dtBIL_001.CapResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon1Column), Me.dtBIL_001.IndResAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon1Column), value, Me.dtBIL_001.IndResAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon1Column), Me.dtBIL_001.TelefonoAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon1Column), value, Me.dtBIL_001.TelefonoAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon1Column), Me.dtBIL_001.EMailAmmiCon1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon1Column), value, Me.dtBIL_001.EMailAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Second joint slot, mirroring Con1 field for field. A field added to one slot needs bridator
        ''' twin here.
        ''' </summary>
        Public Property CodFisAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon2Column), Me.dtBIL_001.CodFisAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon2Column), value, Me.dtBIL_001.CodFisAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon2Column), Me.dtBIL_001.CodComResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon2Column), value, Me.dtBIL_001.CodComResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon2Column), Me.dtBIL_001.ComResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon2Column), value, Me.dtBIL_001.ComResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon2Column), Me.dtBIL_001.PrResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon2Column), value, Me.dtBIL_001.PrResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon2Column), Me.dtBIL_001.CapResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon2Column), value, Me.dtBIL_001.CapResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon2Column), Me.dtBIL_001.IndResAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon2Column), value, Me.dtBIL_001.IndResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon2Column), Me.dtBIL_001.TelefonoAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon2Column), value, Me.dtBIL_001.TelefonoAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon2Column), Me.dtBIL_001.EMailAmmiCon2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon2Column), value, Me.dtBIL_001.EMailAmmiCon2Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CodFisAmmiCon3() As String
            Get
                ' The raw cell is read with the DataRow indexer for the current version and handed
                ' to the base helper along with the column name. Reading a row that has been
                ' deleted throws before the helper runs, because bridator current version is
                ' inaccessible.
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon3Column), Me.dtBIL_001.CodFisAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter passes the cell, the new value and the column name to the base
                ' SetField, the same order used by every setter in this file.
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon3Column), value, Me.dtBIL_001.CodFisAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResAmmiCon3 follows the slot 3 pattern.
        ''' </summary>
        Public Property CodComResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon3Column), Me.dtBIL_001.CodComResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon3Column), value, Me.dtBIL_001.CodComResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This column is independent of CodComResAmmiCon3. It is read and written only through bridator
        ''' own column.
        ''' </summary>
        Public Property ComResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon3Column), Me.dtBIL_001.ComResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon3Column), value, Me.dtBIL_001.ComResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon3Column), Me.dtBIL_001.PrResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon3Column), value, Me.dtBIL_001.PrResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon3Column), Me.dtBIL_001.CapResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon3Column), value, Me.dtBIL_001.CapResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon3Column), Me.dtBIL_001.IndResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon3Column), value, Me.dtBIL_001.IndResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon3Column), Me.dtBIL_001.TelefonoAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon3Column), value, Me.dtBIL_001.TelefonoAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon3Column), Me.dtBIL_001.EMailAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon3Column), value, Me.dtBIL_001.EMailAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodFisAmmiCon4 starts slot 4. Its eight properties mirror slot 3.
        ''' </summary>
        Public Property CodFisAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon4Column), Me.dtBIL_001.CodFisAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon4Column), value, Me.dtBIL_001.CodFisAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon4Column), Me.dtBIL_001.CodComResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon4Column), value, Me.dtBIL_001.CodComResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon4Column), Me.dtBIL_001.ComResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon4Column), value, Me.dtBIL_001.ComResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon4Column), Me.dtBIL_001.PrResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon4Column), value, Me.dtBIL_001.PrResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon4Column), Me.dtBIL_001.CapResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon4Column), value, Me.dtBIL_001.CapResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon4Column), Me.dtBIL_001.IndResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon4Column), value, Me.dtBIL_001.IndResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon4Column), Me.dtBIL_001.TelefonoAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon4Column), value, Me.dtBIL_001.TelefonoAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon4Column), Me.dtBIL_001.EMailAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon4Column), value, Me.dtBIL_001.EMailAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodFisAmmiCon5 starts the last joint slot.
        ''' </summary>
        Public Property CodFisAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon5Column), Me.dtBIL_001.CodFisAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon5Column), value, Me.dtBIL_001.CodFisAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon5Column), Me.dtBIL_001.CodComResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon5Column), value, Me.dtBIL_001.CodComResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon5Column), Me.dtBIL_001.ComResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon5Column), value, Me.dtBIL_001.ComResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon5Column), Me.dtBIL_001.PrResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon5Column), value, Me.dtBIL_001.PrResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon5Column), Me.dtBIL_001.CapResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon5Column), value, Me.dtBIL_001.CapResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon5Column), Me.dtBIL_001.IndResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon5Column), value, Me.dtBIL_001.IndResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon5Column), Me.dtBIL_001.TelefonoAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon5Column), value, Me.dtBIL_001.TelefonoAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon5Column), Me.dtBIL_001.EMailAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon5Column), value, Me.dtBIL_001.EMailAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodFisPresDir starts the PresDir residence properties.
        ''' </summary>
        Public Property CodFisPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisPresDirColumn), Me.dtBIL_001.CodFisPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodFisPresDirColumn), value, Me.dtBIL_001.CodFisPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResPresDirColumn), Me.dtBIL_001.CodComResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResPresDirColumn), value, Me.dtBIL_001.CodComResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResPresDirColumn), Me.dtBIL_001.ComResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResPresDirColumn), value, Me.dtBIL_001.ComResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResPresDirColumn), Me.dtBIL_001.PrResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.PrResPresDirColumn), value, Me.dtBIL_001.PrResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResPresDirColumn), Me.dtBIL_001.CapResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CapResPresDirColumn), value, Me.dtBIL_001.CapResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResPresDirColumn), Me.dtBIL_001.IndResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.IndResPresDirColumn), value, Me.dtBIL_001.IndResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoPresDirColumn), Me.dtBIL_001.TelefonoPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoPresDirColumn), value, Me.dtBIL_001.TelefonoPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property EMailPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailPresDirColumn), Me.dtBIL_001.EMailPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.EMailPresDirColumn), value, Me.dtBIL_001.EMailPresDirColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodFisPresDel starts the PresDel residence properties, which continue in the next block.
        ''' </summary>
        Public Property CodFisPresDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisPresDelColumn), Me.dtBIL_001.CodFisPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodFisPresDelColumn), value, Me.dtBIL_001.CodFisPresDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComResPresDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResPresDelColumn), Me.dtBIL_001.CodComResPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResPresDelColumn), value, Me.dtBIL_001.CodComResPresDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResPresDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResPresDelColumn), Me.dtBIL_001.ComResPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResPresDelColumn), value, Me.dtBIL_001.ComResPresDelColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region "Properties"

        ''' <summary>
        ''' Each property reads and writes bridator column through the cached table field, passing the
        ''' column name with the value.
        ''' </summary>
        Public Property PrResPresDel As String
            Get
                ' In this block the table field is used without Me; it is the same cached
                ' dtBIL_001 field.
                Return MyBase.GetFieldString(Me(dtBIL_001.PrResPresDelColumn), dtBIL_001.PrResPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' SetField is called with its type argument given explicitly as String. The
                ' compiler does not infer it from Value.
                MyBase.SetField(Of String)(Me(dtBIL_001.PrResPresDelColumn), Value, dtBIL_001.PrResPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property CapResPresDel As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.CapResPresDelColumn), dtBIL_001.CapResPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.CapResPresDelColumn), Value, dtBIL_001.CapResPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property IndResPresDel As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.IndResPresDelColumn), dtBIL_001.IndResPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.IndResPresDelColumn), Value, dtBIL_001.IndResPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoPresDel As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.TelefonoPresDelColumn), dtBIL_001.TelefonoPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.TelefonoPresDelColumn), Value, dtBIL_001.TelefonoPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property EMailPresDel As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.EMailPresDelColumn), dtBIL_001.EMailPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.EMailPresDelColumn), Value, dtBIL_001.EMailPresDelColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' InsManProf reads through GetFieldShort and writes with the type argument Short, matching
        ''' the column.
        ''' </summary>
        Public Property InsManProf As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_001.InsManProfColumn), dtBIL_001.InsManProfColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Of Short)(Me(dtBIL_001.InsManProfColumn), Value, dtBIL_001.InsManProfColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DataUltimoPeriodo is a String property over the 8-character column.
        ''' </summary>
        Public Property DataUltimoPeriodo As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.DataUltimoPeriodoColumn), dtBIL_001.DataUltimoPeriodoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.DataUltimoPeriodoColumn), Value, dtBIL_001.DataUltimoPeriodoColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "ChildConstraints"

        ''' <summary>
        ''' Returns this row's child rows in _BIL_004. If there are none, the array is empty, not
        ''' Nothing.
        ''' </summary>
        Public Function GetBIL_004Rows() As _BIL_004Row()
            ' ChildRelations is looked up by the name "BIL_001BIL_004", so that relation must
            ' exist in the data set under exactly that name. The CType to _BIL_004Row() succeeds
            ' because GetChildRows builds its array with the child table's row type, which
            ' _BIL_004DataTable reports through GetRowType.
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("BIL_001BIL_004")), _BIL_004Row())
        End Function
#End Region

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _BIL_004DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' There is one field per column. They are assigned by InitClass in the parameterless
        ''' constructor, or by InitVars on a clone.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcDataCloseBil As DataColumn
        Private dcDataOpenBil As DataColumn
        Private dcPeriodoCorrente As DataColumn
        Private dcSimulazione As DataColumn
        Private dcPeriodoChiuso As DataColumn
        Private dcTipoBilancio As DataColumn
        Private dcTipoNI As DataColumn
        Private dcConsorzi As DataColumn
        Private dcLinguaDocumenti As DataColumn
        Private dcRipCEE As DataColumn
        Private dcRipCons As DataColumn
        Private dcSys_Identity As DataColumn

        ''' <summary>
        ''' The parameterless constructor builds the schema through InitClass before setting the
        ''' base properties, so those assignments run on a table that already has its columns and
        ''' its constraint.
        ''' </summary>
        Friend Sub New()
            ' The table name passed to the base is "BIL_004". The relation name used by
            ' GetBIL_004Rows contains the same text.
            MyBase.New("BIL_004")
            Me.InitClass()
            ' NomeDatabase, YearForDbUnico, Schema, OrdineAggiornamento and ProgramNs are
            ' DataTableBase properties given literal values. The other constructor repeats the
            ' same five values, so a change must be made in both.
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 1
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' This overload takes only the name of the given table. It neither copies that table's
        ''' columns nor calls InitClass or InitVars, so the column fields stay Nothing until
        ''' InitVars runs on a table that has columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 1
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Binds each field to the column of the same name in this table. A name with no matching
        ''' column leaves bridator field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            ' Clone relies on these names. If a column is renamed in InitClass without changing
            ' the matching string here, its field is left Nothing on clones.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcDataCloseBil = MyBase.Columns("DataCloseBil")
            Me.dcDataOpenBil = MyBase.Columns("DataOpenBil")
            Me.dcPeriodoCorrente = MyBase.Columns("PeriodoCorrente")
            Me.dcSimulazione = MyBase.Columns("Simulazione")
            Me.dcPeriodoChiuso = MyBase.Columns("PeriodoChiuso")
            Me.dcTipoBilancio = MyBase.Columns("TipoBilancio")
            Me.dcTipoNI = MyBase.Columns("TipoNI")
            Me.dcConsorzi = MyBase.Columns("Consorzi")
            Me.dcLinguaDocumenti = MyBase.Columns("LinguaDocumenti")
            Me.dcRipCEE = MyBase.Columns("RipCEE")
            Me.dcRipCons = MyBase.Columns("RipCons")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
        End Sub

        ''' <summary>
        ''' Creates 17 columns in a fixed order: the four shared leading columns, ChiavePadre at
        ''' ordinal 4, the period columns, and Sys_Identity last at ordinal 16. Running it twice on
        ''' one instance throws DuplicateNameException at the first Add.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            ' ChiavePadre allows 4 characters, the same width as KeyDic in _BIL_001.
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadre)
            ' DataCloseBil and DataOpenBil are 8-character Strings marked "PK". Neither is part of
            ' the unique constraint added at the end.
            Me.dcDataCloseBil = New DataColumn("DataCloseBil", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataCloseBil.MaxLength = 8
            Me.dcDataCloseBil.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcDataCloseBil)
            Me.dcDataOpenBil = New DataColumn("DataOpenBil", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataOpenBil.MaxLength = 8
            Me.dcDataOpenBil.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcDataOpenBil)
            ' PeriodoCorrente is a one-character flag. Nothing here limits how many rows may carry
            ' a given value.
            Me.dcPeriodoCorrente = New DataColumn("PeriodoCorrente", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoCorrente.MaxLength = 1
            MyBase.Columns.Add(Me.dcPeriodoCorrente)
            ' Simulazione here has the same width and marker as the _BIL_001 column of the same
            ' name.
            Me.dcSimulazione = New DataColumn("Simulazione", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSimulazione.MaxLength = 1
            Me.dcSimulazione.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcSimulazione)
            ' PeriodoChiuso is a one-character flag, separate from PeriodoCorrente. Nothing keeps
            ' the two flags consistent.
            Me.dcPeriodoChiuso = New DataColumn("PeriodoChiuso", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoChiuso.MaxLength = 1
            MyBase.Columns.Add(Me.dcPeriodoChiuso)
            ' TipoBilancio and TipoNI are Short columns with no range check in this class.
            Me.dcTipoBilancio = New DataColumn("TipoBilancio", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoBilancio)
            Me.dcTipoNI = New DataColumn("TipoNI", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoNI)
            ' Consorzi is a one-character flag.
            Me.dcConsorzi = New DataColumn("Consorzi", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConsorzi.MaxLength = 1
            MyBase.Columns.Add(Me.dcConsorzi)
            ' LinguaDocumenti is a Short column.
            Me.dcLinguaDocumenti = New DataColumn("LinguaDocumenti", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcLinguaDocumenti)
            ' RipCEE and RipCons are one-character flags.
            Me.dcRipCEE = New DataColumn("RipCEE", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcRipCEE.MaxLength = 1
            MyBase.Columns.Add(Me.dcRipCEE)
            Me.dcRipCons = New DataColumn("RipCons", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcRipCons.MaxLength = 1
            MyBase.Columns.Add(Me.dcRipCons)
            ' Sys_Identity here follows the same auto-increment settings as in _BIL_001. In this
            ' table it is also part of the primary key.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Passing True makes ChiavePadre and Sys_Identity together the PrimaryKey, and both
            ' become non-nullable. Rows ("A001", 1) and ("A001", 2) can coexist, but adding a
            ' second ("A001", 1) throws ConstraintException. The "PK"-marked DataCloseBil,
            ' DataOpenBil and Simulazione are not in this key, while Sys_Identity, which has no
            ' marker, is.
            Me.Constraints.Add(New UniqueConstraint(
              "UqcBIL_004",
              New DataColumn() {Me.dcChiavePadre, Me.dcSys_Identity},
              True))
        End Sub

#Region "Columns"

        ''' <summary>
        ''' Each getter returns the field set by InitClass or InitVars. On a table built by the
        ''' one-argument constructor it returns Nothing until InitVars binds it.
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

        ''' <summary>
        ''' ChiavePadreColumn returns the first column of the primary key.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        ''' <summary>
        ''' DataCloseBilColumn returns a "PK"-marked column outside the key.
        ''' </summary>
        Public ReadOnly Property DataCloseBilColumn() As DataColumn
            Get
                Return Me.dcDataCloseBil
            End Get
        End Property

        Public ReadOnly Property DataOpenBilColumn() As DataColumn
            Get
                Return Me.dcDataOpenBil
            End Get
        End Property

        Public ReadOnly Property PeriodoCorrenteColumn() As DataColumn
            Get
                Return Me.dcPeriodoCorrente
            End Get
        End Property

        Public ReadOnly Property SimulazioneColumn() As DataColumn
            Get
                Return Me.dcSimulazione
            End Get
        End Property

        Public ReadOnly Property PeriodoChiusoColumn() As DataColumn
            Get
                Return Me.dcPeriodoChiuso
            End Get
        End Property

        Public ReadOnly Property TipoBilancioColumn() As DataColumn
            Get
                Return Me.dcTipoBilancio
            End Get
        End Property

        Public ReadOnly Property TipoNIColumn() As DataColumn
            Get
                Return Me.dcTipoNI
            End Get
        End Property

        Public ReadOnly Property ConsorziColumn() As DataColumn
            Get
                Return Me.dcConsorzi
            End Get
        End Property

        Public ReadOnly Property LinguaDocumentiColumn() As DataColumn
            Get
                Return Me.dcLinguaDocumenti
            End Get
        End Property

        Public ReadOnly Property RipCEEColumn() As DataColumn
            Get
                Return Me.dcRipCEE
            End Get
        End Property

        Public ReadOnly Property RipConsColumn() As DataColumn
            Get
                Return Me.dcRipCons
            End Get
        End Property

        ''' <summary>
        ''' Sys_IdentityColumn returns the second key column, which is also auto-incremented.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Count includes every row in Rows, including rows marked Deleted that have not yet been
        ''' accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Rows(index) throws IndexOutOfRangeException when index is negative or not less than
        ''' Count. The cast succeeds because NewRowFromBuilder creates every row as _BIL_004Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _BIL_004Row
            Get
                Return CType(Me.Rows(index), _BIL_004Row)
            End Get
        End Property

        Public Overrides Function Clone() As System.Data.DataTable
            ' The clone has bridator own DataColumn objects, so InitVars binds the column fields to the
            ' clone's columns by name. Without it, the clone's typed accessors would point at the
            ' source table's columns.
            Dim cln As _BIL_004DataTable = CType(MyBase.Clone, _BIL_004DataTable)
            cln.InitVars()
            ' InitVars binds the clone's fields before the clone is returned, so typed access on
            ' it uses its own columns.
            Return cln
        End Function

        ''' <summary>
        ''' Makes a detached row of this table's type. It already has bridator Sys_Identity value but is
        ''' not in Rows until Add_BIL_004Row.
        ''' </summary>
        Public Function New_BIL_004Row() As _BIL_004Row
            ' NewRow goes through NewRowFromBuilder, so the result is a _BIL_004Row. The cast only
            ' fixes its static type.
            Return CType(Me.NewRow, _BIL_004Row)
        End Function

        Public Sub Remove_BIL_004Row(ByVal row As _BIL_004Row)
            ' Rows.Remove takes the row out of the table immediately. It is not left in the
            ' Deleted state, so change tracking never sees a deletion for it.
            MyBase.Rows.Remove(row)
        End Sub

        Public Sub Add_BIL_004Row(ByVal row As _BIL_004Row)
            ' Rows.Add throws if the row already belongs to a table. It also throws if ChiavePadre
            ' is null, or if the ChiavePadre and Sys_Identity pair already exists.
            MyBase.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' For Each over the table yields the rows as DataRow objects. Adding or removing rows
            ' during the loop makes the enumerator throw.
            Return MyBase.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' DataTable calls this for every new row, so every row of this table is a _BIL_004Row
            ' and its constructor runs.
            Return New _BIL_004Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Reporting the typed row class lets DataTable create typed arrays. This is what
            ' allows the cast in GetBIL_004Rows to succeed.
            Return GetType(_BIL_004Row)
        End Function

        Public Overloads Function FindByKey(ByVal ChiavePadre As String, ByVal Sys_Identity As Integer) As _BIL_004Row
            ' The values go in the same order as the primary key, ChiavePadre then Sys_Identity.
            ' FindByKey("A001", 3) returns the matching row, or Nothing when no row has that pair.
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadre, Sys_Identity}), _BIL_004Row)
        End Function

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _BIL_004Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Caches the owning table so the property accessors can reach bridator typed columns.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            ' The builder ties the row to its table, so Me.Table is available on the next line.
            MyBase.New(rb)
            ' The cached table field is what every property in this row class uses to reach its
            ' columns.
            Me.dtBIL_004 = CType(Me.Table, _BIL_004DataTable)
        End Sub

#Region "Properties"

        ''' <summary>
        ''' FLAG uses the base helpers with the type argument String, the same pattern as the
        ''' _BIL_001 properties of the last block.
        ''' </summary>
        Public Property FLAG As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.FLAGColumn), dtBIL_004.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.FLAGColumn), Value, dtBIL_004.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.DatVarColumn), dtBIL_004.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.DatVarColumn), Value, dtBIL_004.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.OraVarColumn), dtBIL_004.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.OraVarColumn), Value, dtBIL_004.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.FlagEditColumn), dtBIL_004.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.FlagEditColumn), Value, dtBIL_004.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre is part of the primary key. Changing it on a row already in the table is
        ''' checked against the constraint, and a duplicate pair throws ConstraintException.
        ''' </summary>
        Public Property ChiavePadre As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.ChiavePadreColumn), dtBIL_004.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.ChiavePadreColumn), Value, dtBIL_004.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read on bridator own, this close date is only part of the row's key. The in-memory key is
        ''' ChiavePadre plus Sys_Identity.
        ''' </summary>
        Public Property DataCloseBil As String
            Get
                ' The getter returns DataCloseBil's text without date conversion.
                Return MyBase.GetFieldString(Me(dtBIL_004.DataCloseBilColumn), dtBIL_004.DataCloseBilColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.DataCloseBilColumn), Value, dtBIL_004.DataCloseBilColumn.ColumnName)
            End Set
        End Property

        Public Property DataOpenBil As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.DataOpenBilColumn), dtBIL_004.DataOpenBilColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.DataOpenBilColumn), Value, dtBIL_004.DataOpenBilColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PeriodoCorrente reads and writes its one-character flag through the base helpers.
        ''' </summary>
        Public Property PeriodoCorrente As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.PeriodoCorrenteColumn), dtBIL_004.PeriodoCorrenteColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.PeriodoCorrenteColumn), Value, dtBIL_004.PeriodoCorrenteColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Simulazione carries the "PK" marker, so a change to bridator value alters that marked key.
        ''' </summary>
        Public Property Simulazione As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.SimulazioneColumn), dtBIL_004.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.SimulazioneColumn), Value, dtBIL_004.SimulazioneColumn.ColumnName)
            End Set
        End Property

        Public Property PeriodoChiuso As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.PeriodoChiusoColumn), dtBIL_004.PeriodoChiusoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.PeriodoChiusoColumn), Value, dtBIL_004.PeriodoChiusoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TipoBilancio goes through GetFieldShort and SetField with the type argument Short,
        ''' matching the column type.
        ''' </summary>
        Public Property TipoBilancio As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_004.TipoBilancioColumn), dtBIL_004.TipoBilancioColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Of Short)(Me(dtBIL_004.TipoBilancioColumn), Value, dtBIL_004.TipoBilancioColumn.ColumnName)
            End Set
        End Property

        Public Property TipoNI As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_004.TipoNIColumn), dtBIL_004.TipoNIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Of Short)(Me(dtBIL_004.TipoNIColumn), Value, dtBIL_004.TipoNIColumn.ColumnName)
            End Set
        End Property

        Public Property Consorzi As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.ConsorziColumn), dtBIL_004.ConsorziColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.ConsorziColumn), Value, dtBIL_004.ConsorziColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' LinguaDocumenti is a Short property. The integer returned is the stored value, not a
        ''' name.
        ''' </summary>
        Public Property LinguaDocumenti As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_004.LinguaDocumentiColumn), dtBIL_004.LinguaDocumentiColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Of Short)(Me(dtBIL_004.LinguaDocumentiColumn), Value, dtBIL_004.LinguaDocumentiColumn.ColumnName)
            End Set
        End Property

        Public Property RipCEE As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.RipCEEColumn), dtBIL_004.RipCEEColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.RipCEEColumn), Value, dtBIL_004.RipCEEColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' RipCons is the last typed property of this row. Sys_Identity has a column getter in the
        ''' table but no row property in this class.
        ''' </summary>
        Public Property RipCons As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.RipConsColumn), dtBIL_004.RipConsColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.RipConsColumn), Value, dtBIL_004.RipConsColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "ChildConstraints"
#End Region

    End Class

End Class
