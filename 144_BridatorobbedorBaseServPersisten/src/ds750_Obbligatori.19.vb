Imports System
Imports System.Data
Imports System.Collections
Imports System.Xml.Serialization
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_Obbligatori
	Inherits DataSetBase


	Partial Public Class _750_034DataTable
		Inherits DataTableBase
		Implements IEnumerable

		''' <summary>
		''' Builds the whole schema of this table in one pass. Columns get their ordinals in the
		''' order they are added here, so ItemArray, ordinal indexers and any code that reads
		''' columns by position depend on this sequence. Put a new column at the end rather than
		''' in the middle, or every later ordinal moves by one. Every column is created with a
		''' null expression, so each value here is stored rather than computed. No column gets a
		''' DefaultValue, so a new row holds DBNull everywhere except Sys_Identity.
		''' </summary>
		Private Sub InitClass()

			' MappingType.Element makes WriteXml and ReadXml carry each column as a child
			' element named after the column. Renaming a column therefore changes the XML
			' shape, and earlier XML no longer maps onto it by name.
			dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
			' MaxLength applies only to string columns. Assigning a longer string throws
			' instead of truncating, so a two-character value here fails. An empty string fits
			' and is a different value from DBNull.
			dcFLAG.MaxLength = 1
			Me.Columns.Add(dcFLAG)

			dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
			' The six-character limit is checked on assignment; the column does not check the
			' content or format of the text, only bridator length.
			dcDatVar.MaxLength = 6
			Me.Columns.Add(dcDatVar)

			dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
			dcOraVar.MaxLength = 4
			Me.Columns.Add(dcOraVar)

			dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
			dcFlagEdit.MaxLength = 1
			Me.Columns.Add(dcFlagEdit)

			' ChiavePadre is one of the three columns in the table key added at the end of
			' this method. Setting that key also makes this column refuse DBNull. Bridator
			' four-character limit applies to every key value, so keys taken from a parent
			' table must fit within it.
			dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, MappingType.Element)
			dcChiavePadre.MaxLength = 4
			' ExtendedProperties is a free-form bag. ADO.NET enforces nothing from the PK
			' entry and only carries it along, for example when the schema is written out.
			' Only code that reads this entry sees it. The key that is actually enforced is
			' the UniqueConstraint at the end of this method, and that key also includes
			' Sys_NumArc.
			dcChiavePadre.ExtendedProperties.Add("PK", True)
			Me.Columns.Add(dcChiavePadre)

			' ChiaveCustom is the second key column. With ChiavePadre and Sys_NumArc, it must
			' form a combination that no other row in the table has.
			dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
			dcChiaveCustom.MaxLength = 3
			dcChiaveCustom.ExtendedProperties.Add("PK", True)
			Me.Columns.Add(dcChiaveCustom)

			' Int16 holds -32768 to 32767. An assigned value outside that range fails
			' conversion and throws, with no wrapping. The same limit applies to every Int16
			' column below.
			dcCalc_X = New DataColumn("Calc_X", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcCalc_X)

			dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, MappingType.Element)
			dcForzaQuadro.MaxLength = 1
			Me.Columns.Add(dcForzaQuadro)

			dcIniUtiCre = New DataColumn("IniUtiCre", GetType(String), Nothing, MappingType.Element)
			dcIniUtiCre.MaxLength = 6
			Me.Columns.Add(dcIniUtiCre)

			' The Int64 columns hold whole numbers only. An assigned value is converted to
			' Int64, so a fractional part does not survive, and a value beyond the Int64 range
			' throws. Use the Decimal columns further down for amounts that need fractions.
			dcX1_DI = New DataColumn("X1_DI", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1_DI)

			dcX1_DaRT = New DataColumn("X1_DaRT", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1_DaRT)

			' Not every numbered group gets the same set of columns: X1 has Cred, while X3 has
			' no Cred column. Code that loops over the groups by building column names must
			' skip names that are not defined here, or the lookup fails.
			dcX1Debito = New DataColumn("X1Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Debito)

			dcX1Cred = New DataColumn("X1Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Cred)

			dcX1Ecc = New DataColumn("X1Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Ecc)

			dcX1Rimb = New DataColumn("X1Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Rimb)

			dcX1Comp = New DataColumn("X1Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Comp)

			dcX2Debito = New DataColumn("X2Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Debito)

			dcX2Cred = New DataColumn("X2Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Cred)

			dcX2Ecc = New DataColumn("X2Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Ecc)

			dcX2Rimb = New DataColumn("X2Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Rimb)

			dcX2Comp = New DataColumn("X2Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Comp)

			dcX3Debito = New DataColumn("X3Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX3Debito)

			dcX3Ecc = New DataColumn("X3Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX3Ecc)

			dcX3Rimb = New DataColumn("X3Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX3Rimb)

			dcX3Comp = New DataColumn("X3Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX3Comp)

			dcX4Debito = New DataColumn("X4Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4Debito)

			dcX4Ecc = New DataColumn("X4Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4Ecc)

			dcX4Rimb = New DataColumn("X4Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4Rimb)

			dcX4ADebito = New DataColumn("X4ADebito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4ADebito)

			dcX4AEcc = New DataColumn("X4AEcc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4AEcc)

			dcX4ARimb = New DataColumn("X4ARimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4ARimb)

			dcX5Debito = New DataColumn("X5Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX5Debito)

			dcX5Ecc = New DataColumn("X5Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX5Ecc)

			dcX5Rimb = New DataColumn("X5Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX5Rimb)

			dcX6Debito = New DataColumn("X6Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX6Debito)

			dcX6Ecc = New DataColumn("X6Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX6Ecc)

			dcX6Rimb = New DataColumn("X6Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX6Rimb)

			dcX6Comp = New DataColumn("X6Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX6Comp)

			dcX7Debito = New DataColumn("X7Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX7Debito)

			dcX7Ecc = New DataColumn("X7Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX7Ecc)

			dcX7Rimb = New DataColumn("X7Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX7Rimb)

			dcX8Debito = New DataColumn("X8Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX8Debito)

			dcX8Ecc = New DataColumn("X8Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX8Ecc)

			dcX8Rimb = New DataColumn("X8Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX8Rimb)

			dcX8Comp = New DataColumn("X8Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX8Comp)

			dcX9Debito = New DataColumn("X9Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX9Debito)

			dcX9Ecc = New DataColumn("X9Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX9Ecc)

			dcX9Rimb = New DataColumn("X9Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX9Rimb)

			dcX9Comp = New DataColumn("X9Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX9Comp)

			dcX10Debito = New DataColumn("X10Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX10Debito)

			dcX10Ecc = New DataColumn("X10Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX10Ecc)

			dcX10Rimb = New DataColumn("X10Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX10Rimb)

			dcX10Comp = New DataColumn("X10Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX10Comp)

			dcX11Debito = New DataColumn("X11Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX11Debito)

			dcX11Ecc = New DataColumn("X11Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX11Ecc)

			dcX11Rimb = New DataColumn("X11Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX11Rimb)

			dcX11Comp = New DataColumn("X11Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX11Comp)

			dcX12Debito = New DataColumn("X12Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX12Debito)

			dcX12Ecc = New DataColumn("X12Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX12Ecc)

			dcX12Rimb = New DataColumn("X12Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX12Rimb)

			dcX12Comp = New DataColumn("X12Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX12Comp)

			dcX13Debito = New DataColumn("X13Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX13Debito)

			dcX13Ecc = New DataColumn("X13Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX13Ecc)

			dcX13Rimb = New DataColumn("X13Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX13Rimb)

			dcX13Comp = New DataColumn("X13Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX13Comp)

			dcX14_DI = New DataColumn("X14_DI", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14_DI)

			dcX14_DaRQ = New DataColumn("X14_DaRQ", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14_DaRQ)

			dcX14Debito = New DataColumn("X14Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Debito)

			dcX14Cred = New DataColumn("X14Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Cred)

			dcX14Ecc = New DataColumn("X14Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Ecc)

			dcX14Rimb = New DataColumn("X14Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Rimb)

			dcX14Comp = New DataColumn("X14Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Comp)

			dcX15Debito = New DataColumn("X15Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX15Debito)

			dcX15Ecc = New DataColumn("X15Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX15Ecc)

			dcX15Rimb = New DataColumn("X15Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX15Rimb)

			dcX16Debito = New DataColumn("X16Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX16Debito)

			dcX16Ecc = New DataColumn("X16Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX16Ecc)

			dcX16Rimb = New DataColumn("X16Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX16Rimb)

			dcX16Comp = New DataColumn("X16Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX16Comp)

			dcX17Debito = New DataColumn("X17Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX17Debito)

			dcX17Ecc = New DataColumn("X17Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX17Ecc)

			dcX17Rimb = New DataColumn("X17Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX17Rimb)

			dcX17Comp = New DataColumn("X17Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX17Comp)

			dcX18Debito = New DataColumn("X18Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX18Debito)

			dcX18Ecc = New DataColumn("X18Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX18Ecc)

			dcX18Rimb = New DataColumn("X18Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX18Rimb)

			dcX18Comp = New DataColumn("X18Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX18Comp)

			' The numbers in these names skip some values; after X18 the next group here is
			' X21. X19 and X20 are added near the end of the method, so their ordinals sit
			' after the Decimal columns and not between X18 and X21.
			dcX21Debito = New DataColumn("X21Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX21Debito)

			dcX21Ecc = New DataColumn("X21Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX21Ecc)

			dcX21Rimb = New DataColumn("X21Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX21Rimb)

			dcX24_DI = New DataColumn("X24_DI", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24_DI)

			dcX24_DaRW = New DataColumn("X24_DaRW", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24_DaRW)

			dcX24Debito = New DataColumn("X24Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Debito)

			dcX24Cred = New DataColumn("X24Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Cred)

			dcX24Ecc = New DataColumn("X24Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Ecc)

			dcX24Rimb = New DataColumn("X24Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Rimb)

			dcX24Comp = New DataColumn("X24Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Comp)

			dcX25_DI = New DataColumn("X25_DI", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25_DI)

			dcX25_DaRW = New DataColumn("X25_DaRW", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25_DaRW)

			dcX25Debito = New DataColumn("X25Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Debito)

			dcX25Cred = New DataColumn("X25Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Cred)

			dcX25Ecc = New DataColumn("X25Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Ecc)

			dcX25Rimb = New DataColumn("X25Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Rimb)

			dcX25Comp = New DataColumn("X25Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Comp)

			' With no expression set, this column is not recomputed from the X columns.
			' Whatever fills it must keep it in step with the values it depends on.
			dcSezIITotComp = New DataColumn("SezIITotComp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcSezIITotComp)

			' This is a count held as Int16, so it is limited to 32767 like the other Int16
			' columns.
			dcNumRighi_SezII = New DataColumn("NumRighi_SezII", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcNumRighi_SezII)

			dcUtiCreQuaRQ = New DataColumn("UtiCreQuaRQ", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcUtiCreQuaRQ)

			dcUtiCreAltri_I = New DataColumn("UtiCreAltri_I", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcUtiCreAltri_I)

			dcUtiCreAltri_III = New DataColumn("UtiCreAltri_III", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcUtiCreAltri_III)

			dcModCompInt = New DataColumn("ModCompInt", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcModCompInt)

			dcSezII_EccCre = New DataColumn("SezII_EccCre", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcSezII_EccCre)

			dcSezII_Rimb = New DataColumn("SezII_Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcSezII_Rimb)

			dcX35EsoneroGar = New DataColumn("X35EsoneroGar", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcX35EsoneroGar)

			dcX35Firma = New DataColumn("X35Firma", GetType(String), Nothing, MappingType.Element)
			dcX35Firma.MaxLength = 1
			Me.Columns.Add(dcX35Firma)

			dcX35Interpello = New DataColumn("X35Interpello", GetType(String), Nothing, MappingType.Element)
			dcX35Interpello.MaxLength = 1
			Me.Columns.Add(dcX35Interpello)

			dcX35_A = New DataColumn("X35_A", GetType(String), Nothing, MappingType.Element)
			dcX35_A.MaxLength = 1
			Me.Columns.Add(dcX35_A)

			dcX35_B = New DataColumn("X35_B", GetType(String), Nothing, MappingType.Element)
			dcX35_B.MaxLength = 1
			Me.Columns.Add(dcX35_B)

			dcX35_C = New DataColumn("X35_C", GetType(String), Nothing, MappingType.Element)
			dcX35_C.MaxLength = 1
			Me.Columns.Add(dcX35_C)

			dcX35Firma_2 = New DataColumn("X35Firma_2", GetType(String), Nothing, MappingType.Element)
			dcX35Firma_2.MaxLength = 1
			Me.Columns.Add(dcX35Firma_2)

			dcNumModSezIV = New DataColumn("NumModSezIV", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcNumModSezIV)

			dcTotSez_IV = New DataColumn("TotSez_IV", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotSez_IV)

			dcX51Ecc = New DataColumn("X51Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51Ecc)

			dcX51DiCui = New DataColumn("X51DiCui", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51DiCui)

			dcX51Rit = New DataColumn("X51Rit", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51Rit)

			dcX51CreRimb = New DataColumn("X51CreRimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51CreRimb)

			dcX51CreUt = New DataColumn("X51CreUt", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51CreUt)

			dcIrap_Cred = New DataColumn("Irap_Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcIrap_Cred)

			dcIrap_Ecc = New DataColumn("Irap_Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcIrap_Ecc)

			dcIrap_Rimb = New DataColumn("Irap_Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcIrap_Rimb)

			dcIrap_Comp = New DataColumn("Irap_Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcIrap_Comp)

			dcRipTributi = New DataColumn("RipTributi", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcRipTributi)

			' Decimal columns keep the exact value assigned, with up to 28 to 29 significant
			' digits. The column does not round to a fixed number of places, so 10.005 stays
			' 10.005 until code rounds it.
			dcTotCreF24_RX = New DataColumn("TotCreF24_RX", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreF24_RX)

			dcTotCreF24_IQ = New DataColumn("TotCreF24_IQ", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreF24_IQ)

			dcIS90 = New DataColumn("IS90", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIS90)

			dcTotCreF24 = New DataColumn("TotCreF24", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreF24)

			dcImpSosRidEsPrec = New DataColumn("ImpSosRidEsPrec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosRidEsPrec)

			dcImpSosRidEsCorr = New DataColumn("ImpSosRidEsCorr", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosRidEsCorr)

			dcImpSosRidRate = New DataColumn("ImpSosRidRate", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosRidRate)

			dcFlagUtiCre = New DataColumn("FlagUtiCre", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcFlagUtiCre)

			dcSalIrap = New DataColumn("SalIrap", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIrap)

			dcAcc1Irap = New DataColumn("Acc1Irap", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1Irap)

			dcImpSostQ49 = New DataColumn("ImpSostQ49", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ49)

			dcAcc1Etica = New DataColumn("Acc1Etica", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1Etica)

			dcSalIVAFE = New DataColumn("SalIVAFE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIVAFE)

			dcAcc1IVAFE = New DataColumn("Acc1IVAFE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1IVAFE)

			dcSalIVIE = New DataColumn("SalIVIE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIVIE)

			dcAcc1IVIE = New DataColumn("Acc1IVIE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1IVIE)

			dcDirCamPrinc = New DataColumn("DirCamPrinc", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamPrinc)

			dcDirCamUniLoc = New DataColumn("DirCamUniLoc", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamUniLoc)

			' This stored total is not tied to the other DirCam columns by an expression.
			' Changing one of those columns leaves this value as it was.
			dcDirCamTot = New DataColumn("DirCamTot", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamTot)

			dcIvaStuE = New DataColumn("IvaStuE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStuE)

			dcIvaStuF = New DataColumn("IvaStuF", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStuF)

			dcIvaStuG = New DataColumn("IvaStuG", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStuG)

			dcIvaStu = New DataColumn("IvaStu", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStu)

			dcSalSostQ8 = New DataColumn("SalSostQ8", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostQ8)

			dcImpSostQ14 = New DataColumn("ImpSostQ14", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ14)

			dcImpSostQ19Man = New DataColumn("ImpSostQ19Man", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ19Man)

			dcImpSostQ19 = New DataColumn("ImpSostQ19", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ19)

			dcImpSostQ24 = New DataColumn("ImpSostQ24", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ24)

			dcImpSostQ25c4 = New DataColumn("ImpSostQ25c4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ25c4)

			dcImpSostQ25c6 = New DataColumn("ImpSostQ25c6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ25c6)

			dcImpSostQ28 = New DataColumn("ImpSostQ28", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ28)

			dcImpSostQ69_1 = New DataColumn("ImpSostQ69_1", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ69_1)

			dcImpSosNoleggio = New DataColumn("ImpSosNoleggio", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosNoleggio)

			dcImpSostQ97 = New DataColumn("ImpSostQ97", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ97)

			dcImpSostQ98 = New DataColumn("ImpSostQ98", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ98)

			' The eight-character limit is the only check on this column; it accepts any text
			' up to that length.
			dcDataScad = New DataColumn("DataScad", GetType(String), Nothing, MappingType.Element)
			dcDataScad.MaxLength = 8
			Me.Columns.Add(dcDataScad)

			dcImpAdegEsIni_Giu = New DataColumn("ImpAdegEsIni_Giu", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpAdegEsIni_Giu)

			dcSalSostT10 = New DataColumn("SalSostT10", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT10)

			dcSalSostT29 = New DataColumn("SalSostT29", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT29)

			dcSalSostT39 = New DataColumn("SalSostT39", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT39)

			dcSalSostT105T106_II = New DataColumn("SalSostT105T106_II", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT105T106_II)

			dcSalSostT107T108 = New DataColumn("SalSostT107T108", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT107T108)

			dcImpUtiliAssogRM = New DataColumn("ImpUtiliAssogRM", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpUtiliAssogRM)

			dcSalSostM17 = New DataColumn("SalSostM17", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostM17)

			dcSalSostM18 = New DataColumn("SalSostM18", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostM18)

			dcSostM_SezVII = New DataColumn("SostM_SezVII", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSostM_SezVII)

			dcSostM_SezVII_I = New DataColumn("SostM_SezVII_I", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSostM_SezVII_I)

			dcImpSost20_Q14_5 = New DataColumn("ImpSost20_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost20_Q14_5)

			dcImpSost20_Q92_5 = New DataColumn("ImpSost20_Q92_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost20_Q92_5)

			dcImpSost20_Q93_5 = New DataColumn("ImpSost20_Q93_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost20_Q93_5)

			dcImpSost21_Q14_4 = New DataColumn("ImpSost21_Q14_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost21_Q14_4)

			dcImpSost22_Q14_3 = New DataColumn("ImpSost22_Q14_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q14_3)

			dcImpSost22_Q19_3 = New DataColumn("ImpSost22_Q19_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q19_3)

			dcImpSost22_Q19_3Rid = New DataColumn("ImpSost22_Q19_3Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q19_3Rid)

			dcImpSost22_Q24_3 = New DataColumn("ImpSost22_Q24_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q24_3)

			dcImpSost22_Q92_III = New DataColumn("ImpSost22_Q92_III", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q92_III)

			dcImpSost22_Q93_3 = New DataColumn("ImpSost22_Q93_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q93_3)

			dcImpSost22_Q100_3 = New DataColumn("ImpSost22_Q100_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q100_3)

			dcImpSost22_Q110_3 = New DataColumn("ImpSost22_Q110_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q110_3)

			' This total is stored, like every other total here. The table never derives it
			' from other columns, and an unset total reads as DBNull, not zero.
			dcTotSaldo = New DataColumn("TotSaldo", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotSaldo)

			dcTotCreDimI = New DataColumn("TotCreDimI", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimI)

			dcTotVersI = New DataColumn("TotVersI", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersI)

			dcAcc2Irap = New DataColumn("Acc2Irap", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2Irap)

			dcAcc2Etica = New DataColumn("Acc2Etica", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2Etica)

			dcAcc2IVAFE = New DataColumn("Acc2IVAFE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2IVAFE)

			dcAcc2IVIE = New DataColumn("Acc2IVIE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2IVIE)

			dcAcc2Cripto = New DataColumn("Acc2Cripto", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2Cripto)

			dcTot2Acc = New DataColumn("Tot2Acc", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTot2Acc)

			dcTotCreDimII = New DataColumn("TotCreDimII", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimII)

			dcTotVersII = New DataColumn("TotVersII", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersII)

			' No expression links this column to TotVersI or TotVersII. The table does not
			' keep them consistent with each other.
			dcTotVers = New DataColumn("TotVers", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVers)

			dcImpSost21_Q14_5 = New DataColumn("ImpSost21_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost21_Q14_5)

			dcImpSost22_Q14_4 = New DataColumn("ImpSost22_Q14_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q14_4)

			dcImpSost22_Q14_5 = New DataColumn("ImpSost22_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q14_5)

			dcImpSost22_Q92_5 = New DataColumn("ImpSost22_Q92_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q92_5)

			dcImpSost22_Q92_6 = New DataColumn("ImpSost22_Q92_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q92_6)

			dcImpSost22_Q93_5 = New DataColumn("ImpSost22_Q93_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q93_5)

			dcImpSost22_Q93_6 = New DataColumn("ImpSost22_Q93_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q93_6)

			dcImpSost22_Q110_5 = New DataColumn("ImpSost22_Q110_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q110_5)

			dcImpSost22_Q110_6 = New DataColumn("ImpSost22_Q110_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q110_6)

			dcImpSost23_Q14_3 = New DataColumn("ImpSost23_Q14_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q14_3)

			dcImpSost23_Q14_4 = New DataColumn("ImpSost23_Q14_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q14_4)

			dcImpSost23_Q14_5 = New DataColumn("ImpSost23_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q14_5)

			dcImpSost23_Q19_3 = New DataColumn("ImpSost23_Q19_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q19_3)

			dcImpSost23_Q19_3Rid = New DataColumn("ImpSost23_Q19_3Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q19_3Rid)

			dcImpSost23_Q24_3 = New DataColumn("ImpSost23_Q24_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q24_3)

			dcImpSost23_RM_3NovNew = New DataColumn("ImpSost23_RM_3NovNew", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_RM_3NovNew)

			dcImpSost23_RT_3NovNew = New DataColumn("ImpSost23_RT_3NovNew", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_RT_3NovNew)

			dcImpSost23_RT_3GiuNew = New DataColumn("ImpSost23_RT_3GiuNew", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_RT_3GiuNew)

			dcImpSosResidua = New DataColumn("ImpSosResidua", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosResidua)

			' Free text is limited to 70 characters. A longer note throws on assignment, so
			' callers must shorten it first.
			dcAnnotazioni = New DataColumn("Annotazioni", GetType(String), Nothing, MappingType.Element)
			dcAnnotazioni.MaxLength = 70
			Me.Columns.Add(dcAnnotazioni)

			dcCalc_Cam = New DataColumn("Calc_Cam", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcCalc_Cam)

			dcTipoSez = New DataColumn("TipoSez", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcTipoSez)

			' This two-character limit is checked on assignment. The column does not check the
			' value against any list of codes.
			dcCodEnteLoc = New DataColumn("CodEnteLoc", GetType(String), Nothing, MappingType.Element)
			dcCodEnteLoc.MaxLength = 2
			Me.Columns.Add(dcCodEnteLoc)

			dcPercMagg = New DataColumn("PercMagg", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcPercMagg)

			dcImpMagg = New DataColumn("ImpMagg", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpMagg)

			dcTipoSogg = New DataColumn("TipoSogg", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcTipoSogg)

			dcTipoCateg = New DataColumn("TipoCateg", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcTipoCateg)

			dcConfFatt = New DataColumn("ConfFatt", GetType(String), Nothing, MappingType.Element)
			dcConfFatt.MaxLength = 1
			Me.Columns.Add(dcConfFatt)

			dcCalc_Fatt = New DataColumn("Calc_Fatt", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcCalc_Fatt)

			' This is another whole-number Int64 column, so a fractional value assigned to it
			' is converted to Int64 and does not survive.
			dcE_Fatturato = New DataColumn("E_Fatturato", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcE_Fatturato)

			dcIscritto = New DataColumn("Iscritto", GetType(String), Nothing, MappingType.Element)
			dcIscritto.MaxLength = 1
			Me.Columns.Add(dcIscritto)

			dcIscrittoREA = New DataColumn("IscrittoREA", GetType(String), Nothing, MappingType.Element)
			dcIscrittoREA.MaxLength = 1
			Me.Columns.Add(dcIscrittoREA)

			dcDirCamDovuto = New DataColumn("DirCamDovuto", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamDovuto)

			dcDirCamVers = New DataColumn("DirCamVers", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamVers)

			dcNumUniLoc = New DataColumn("NumUniLoc", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcNumUniLoc)

			dcDirCamDovLoc = New DataColumn("DirCamDovLoc", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamDovLoc)

			dcDirCamVersSede = New DataColumn("DirCamVersSede", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamVersSede)

			' The year is stored as text of up to four characters. Sorting and comparing on
			' this column therefore follows string order, not numeric order.
			dcDirCamAnnoRif = New DataColumn("DirCamAnnoRif", GetType(String), Nothing, MappingType.Element)
			dcDirCamAnnoRif.MaxLength = 4
			Me.Columns.Add(dcDirCamAnnoRif)

			dcDirAnnuo = New DataColumn("DirAnnuo", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirAnnuo)

			dcDirAnnuoTot = New DataColumn("DirAnnuoTot", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirAnnuoTot)

			dcPagato = New DataColumn("Pagato", GetType(String), Nothing, MappingType.Element)
			dcPagato.MaxLength = 1
			Me.Columns.Add(dcPagato)

			dcSalIrapP = New DataColumn("SalIrapP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIrapP)

			dcAcc1IrapP = New DataColumn("Acc1IrapP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1IrapP)

			dcSalAltreImpP = New DataColumn("SalAltreImpP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalAltreImpP)

			dcTotSalP = New DataColumn("TotSalP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotSalP)

			dcTotCreDimIP = New DataColumn("TotCreDimIP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimIP)

			dcTotVersIP = New DataColumn("TotVersIP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersIP)

			dcAcc2IrapP = New DataColumn("Acc2IrapP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2IrapP)

			dcAcc2EticaP = New DataColumn("Acc2EticaP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2EticaP)

			dcTot2AccP = New DataColumn("Tot2AccP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTot2AccP)

			dcTotCreDimIIP = New DataColumn("TotCreDimIIP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimIIP)

			dcTotVersIIP = New DataColumn("TotVersIIP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersIIP)

			dcTotVersP = New DataColumn("TotVersP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersP)

			dcSalIrapD = New DataColumn("SalIrapD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIrapD)

			dcAcc1IrapD = New DataColumn("Acc1IrapD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1IrapD)

			dcIvaParD = New DataColumn("IvaParD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaParD)

			dcIvaStuD = New DataColumn("IvaStuD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStuD)

			dcTotMagStudiD = New DataColumn("TotMagStudiD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotMagStudiD)

			dcSalAltreImpD = New DataColumn("SalAltreImpD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalAltreImpD)

			dcTotSalD = New DataColumn("TotSalD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotSalD)

			dcTotCreDimID = New DataColumn("TotCreDimID", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimID)

			dcTotVersID = New DataColumn("TotVersID", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersID)

			dcAcc2IrapD = New DataColumn("Acc2IrapD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2IrapD)

			dcAcc2EticaD = New DataColumn("Acc2EticaD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2EticaD)

			dcTot2AccD = New DataColumn("Tot2AccD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTot2AccD)

			dcTotCreDimIID = New DataColumn("TotCreDimIID", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimIID)

			dcTotVersIID = New DataColumn("TotVersIID", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersIID)

			dcTotVersD = New DataColumn("TotVersD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersD)

			dcSaldoDebCred = New DataColumn("SaldoDebCred", GetType(String), Nothing, MappingType.Element)
			dcSaldoDebCred.MaxLength = 1
			Me.Columns.Add(dcSaldoDebCred)

			dcIva_No241 = New DataColumn("Iva_No241", GetType(String), Nothing, MappingType.Element)
			dcIva_No241.MaxLength = 1
			Me.Columns.Add(dcIva_No241)

			dcIva_NoVistoConf = New DataColumn("Iva_NoVistoConf", GetType(String), Nothing, MappingType.Element)
			dcIva_NoVistoConf.MaxLength = 1
			Me.Columns.Add(dcIva_NoVistoConf)

			dcCreImp = New DataColumn("CreImp", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcCreImp)

			dcIR30 = New DataColumn("IR30", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIR30)

			dcPrato = New DataColumn("Prato", GetType(String), Nothing, MappingType.Element)
			dcPrato.MaxLength = 1
			Me.Columns.Add(dcPrato)

			dcW2_CalcCredIRES = New DataColumn("W2_CalcCredIRES", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcW2_CalcCredIRES)

			dcW_CalcCredIRES = New DataColumn("W_CalcCredIRES", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcW_CalcCredIRES)

			dcW8_CalcCredIRES = New DataColumn("W8_CalcCredIRES", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcW8_CalcCredIRES)

			dcTipoCalcolo = New DataColumn("TipoCalcolo", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcTipoCalcolo)

			dcCalc_RavvAcc = New DataColumn("Calc_RavvAcc", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcCalc_RavvAcc)

			dcIAccIrap_Prec = New DataColumn("IAccIrap_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIAccIrap_Prec)

			dcIIAccIrap_Prec = New DataColumn("IIAccIrap_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIIAccIrap_Prec)

			dcIAccIrapVers_Prec = New DataColumn("IAccIrapVers_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIAccIrapVers_Prec)

			dcIIAccIrapVers_Prec = New DataColumn("IIAccIrapVers_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIIAccIrapVers_Prec)

			dcIAccIrap_Ric = New DataColumn("IAccIrap_Ric", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIAccIrap_Ric)

			dcIIAccIrap_Ric = New DataColumn("IIAccIrap_Ric", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIIAccIrap_Ric)

			dcR_IAccIrap_Prec = New DataColumn("R_IAccIrap_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcR_IAccIrap_Prec)

			dcR_IIAccIrap_Prec = New DataColumn("R_IIAccIrap_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcR_IIAccIrap_Prec)

			dcImpSostQ96 = New DataColumn("ImpSostQ96", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ96)

			dcImpSost24_Q96 = New DataColumn("ImpSost24_Q96", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q96)

			dcImpSost24_Q97 = New DataColumn("ImpSost24_Q97", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q97)

			dcImpSost23_Q92Min3_3 = New DataColumn("ImpSost23_Q92Min3_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92Min3_3)

			dcImpSost23_Q92Sup3_5 = New DataColumn("ImpSost23_Q92Sup3_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92Sup3_5)

			dcImpSost23_Q92Sup3_6 = New DataColumn("ImpSost23_Q92Sup3_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92Sup3_6)

			dcImpSost23_Q93Min3_3 = New DataColumn("ImpSost23_Q93Min3_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93Min3_3)

			dcImpSost23_Q93Sup3_5 = New DataColumn("ImpSost23_Q93Sup3_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93Sup3_5)

			dcImpSost23_Q93Sup3_6 = New DataColumn("ImpSost23_Q93Sup3_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93Sup3_6)

			dcImpSost24_Q14_2 = New DataColumn("ImpSost24_Q14_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q14_2)

			dcImpSost24_Q14_3 = New DataColumn("ImpSost24_Q14_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q14_3)

			dcImpSost24_Q14_4 = New DataColumn("ImpSost24_Q14_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q14_4)

			dcImpSost24_Q14_5 = New DataColumn("ImpSost24_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q14_5)

			dcImpSost24_Q19_2 = New DataColumn("ImpSost24_Q19_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q19_2)

			dcImpSost24_Q19_2Rid = New DataColumn("ImpSost24_Q19_2Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q19_2Rid)

			dcImpSost24_Q19_3 = New DataColumn("ImpSost24_Q19_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q19_3)

			dcImpSost24_Q19_3Rid = New DataColumn("ImpSost24_Q19_3Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q19_3Rid)

			dcImpSost24_Q24_2 = New DataColumn("ImpSost24_Q24_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q24_2)

			dcImpSost24_Q24_3 = New DataColumn("ImpSost24_Q24_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q24_3)

			dcImpSost24_RM_3Nov = New DataColumn("ImpSost24_RM_3Nov", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RM_3Nov)

			dcImpSost24_RM_2Giu = New DataColumn("ImpSost24_RM_2Giu", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RM_2Giu)

			dcImpSost24_RM_3Giu = New DataColumn("ImpSost24_RM_3Giu", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RM_3Giu)

			dcImpSost24_RT105 = New DataColumn("ImpSost24_RT105", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RT105)

			dcImpSost24_RT107 = New DataColumn("ImpSost24_RT107", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RT107)

			dcImpAdegEsIni = New DataColumn("ImpAdegEsIni", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpAdegEsIni)

			' This group is added after the Decimal block, so bridator ordinals follow
			' ImpAdegEsIni.
			dcX20Debito = New DataColumn("X20Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Debito)

			dcX20Cred = New DataColumn("X20Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Cred)

			dcX20Ecc = New DataColumn("X20Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Ecc)

			dcX20Rimb = New DataColumn("X20Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Rimb)

			dcX20Comp = New DataColumn("X20Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Comp)

			dcImpCripto = New DataColumn("ImpCripto", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpCripto)

			dcAcc1Cripto = New DataColumn("Acc1Cripto", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1Cripto)

			dcImpSost23_Q14_2 = New DataColumn("ImpSost23_Q14_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q14_2)

			dcImpSost23_Q19_2 = New DataColumn("ImpSost23_Q19_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q19_2)

			dcImpSost23_Q19_2Rid = New DataColumn("ImpSost23_Q19_2Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q19_2Rid)

			dcImpSost23_Q24_2 = New DataColumn("ImpSost23_Q24_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q24_2)

			dcDaVers23_RM_Nov_2 = New DataColumn("DaVers23_RM_Nov_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDaVers23_RM_Nov_2)

			dcDaVers23_RT105_Nov_2 = New DataColumn("DaVers23_RT105_Nov_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDaVers23_RT105_Nov_2)

			dcDaVers23_RT107_Set_2 = New DataColumn("DaVers23_RT107_Set_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDaVers23_RT107_Set_2)

			dcImpSost23_Q92_2 = New DataColumn("ImpSost23_Q92_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92_2)

			dcImpSost23_Q92_3 = New DataColumn("ImpSost23_Q92_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92_3)

			dcImpSost23_Q93_2 = New DataColumn("ImpSost23_Q93_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93_2)

			dcImpSost23_Q93_3 = New DataColumn("ImpSost23_Q93_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93_3)

			dcImpSost23_Q92_4 = New DataColumn("ImpSost23_Q92_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92_4)

			dcImpSost23_Q93_4 = New DataColumn("ImpSost23_Q93_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93_4)

			' X19 is the last group added. It has only Debito, Ecc and Rimb, and bridator ordinals
			' follow the ImpSost23_Q93_4 column.
			dcX19Debito = New DataColumn("X19Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX19Debito)

			dcX19Ecc = New DataColumn("X19Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX19Ecc)

			dcX19Rimb = New DataColumn("X19Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX19Rimb)

			' Sys_NumArc is the third key column but carries no PK entry in
			' ExtendedProperties. Joining the primary key also makes it refuse DBNull, and bridator
			' value is limited to three characters.
			dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, MappingType.Element)
			dcSys_NumArc.MaxLength = 3
			Me.Columns.Add(dcSys_NumArc)

			' Sys_Identity is not part of the unique key, so the table does not check it for
			' uniqueness as a key; only the autoincrement supplies distinct values.
			dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, MappingType.Element)
			' DBNull is refused here, but the autoincrement fills the value on every new row,
			' so callers need not set it. Assigning DBNull explicitly throws.
			dcSys_Identity.AllowDBNull = False
			' The counter lives only in this table instance. Rows added without a value get 1,
			' 2, 3 and so on. Removed rows do not give their numbers back, and a fresh table
			' starts again at 1.
			dcSys_Identity.AutoIncrement = True
			' With a seed of 1 and a step of 1, the first row added gets 1 and the fourth gets
			' 4.
			dcSys_Identity.AutoIncrementSeed = 1
			dcSys_Identity.AutoIncrementStep = 1
			Me.Columns.Add(dcSys_Identity)


			' DBNull is refused, and this column has no default and no autoincrement. A row
			' added without Sys_NumDic set throws NoNullAllowedException, so the caller must
			' always assign it before adding the row.
			dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Int32), Nothing, MappingType.Element)
			dcSys_NumDic.AllowDBNull = False
			Me.Columns.Add(dcSys_NumDic)

			' This line must come after all three key columns have been added to this table,
			' because a constraint on columns the table does not hold fails when added.
			' Passing True makes these columns the table's primary key, which turns off DBNull
			' on all three. While EnforceConstraints is on, adding or editing a row so that
			' ChiavePadre, ChiaveCustom and Sys_NumArc match another row throws
			' ConstraintException; when it is off, the check waits until it is turned back on.
			' Unless CaseSensitive is set on the table or bridator DataSet, string key comparisons
			' ignore case, so keys that differ only in letter case count as duplicates.
			Me.Constraints.Add(New UniqueConstraint("Uqc750_034", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

		End Sub

	End Class

End Class
