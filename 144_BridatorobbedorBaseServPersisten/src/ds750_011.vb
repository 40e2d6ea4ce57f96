' Defines the columns of one typed table and a row class whose properties read and write those
' columns through helper methods of the base row class. InitClass builds the columns in a fixed
' order, setting each one's CLR type, the MaxLength of string columns and, for some, a "PK"
' extended property. It then adds a four-column unique constraint that becomes the table's primary
' key. Each row property finds its cell through the matching column property of dt750_011 and
' passes the cell value and that column's ColumnName to GetFieldString, GetFieldShort,
' GetFieldInt, GetFieldDec or GetFieldlong to read, and to SetField to write. Many Long
' properties, and the Decimal one, also have a read-only overload whose Boolean goes straight to
' the read helper, and some setters test the incoming value against a pipe-separated list and show
' a message box instead of writing when the test fails.
Option Explicit On
Option Strict Off
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_011
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_011DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the table schema in one pass. Each block creates a DataColumn from a name, a CLR
        ''' type, no expression (the Nothing argument) and element mapping, keeps it in its dc
        ''' field, sets MaxLength or other options, and appends it to Columns, so the order of the
        ''' blocks is the order of these columns after any columns already present. The closing
        ''' unique constraint can be built only after its four columns exist. A second call on the
        ''' same table would add names already in the collection, and Columns.Add would throw
        ''' DuplicateNameException.
        ''' </summary>
        Private Sub InitClass()

            ' The first argument is the ColumnName that the row properties later pass to the read
            ' and write helpers, so renaming it here changes what those helpers receive.
            ' MappingType.Element makes the column a child element when the data set is written as
            ' XML.
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength 1 lets the cell hold a single character, and assigning a longer string
            ' such as "AB" to the cell raises an ArgumentException.
            dcFLAG.MaxLength = 1
            ' Adding the column makes this table its owner, and while it belongs here the same
            ' DataColumn object cannot be added to another table.
            MyBase.Columns.Add(dcFLAG)

            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Up to six characters: "ABCDEF" fits, while a seven-character string is refused when
            ' it is stored in the cell.
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)

            dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Four characters at most, two fewer than DatVar.
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)

            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' A single character, the same limit as FLAG.
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)

            dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Four characters. ChiavePadre is also the first of the four columns in the unique key
            ' built at the end of this method.
            dcChiavePadre.MaxLength = 4
            ' ExtendedProperties is a plain property collection. The "PK" entry with value True is
            ' stored for code that reads it, and ADO.NET enforces nothing because of it. For
            ' ChiavePadre the entry agrees with the real key, because the column is also in the
            ' unique constraint.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)

            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Three characters at most, so a four-character value does not fit.
            dcChiaveCustom.MaxLength = 3
            ' Flagged "PK" and, like ChiavePadre, also in the unique constraint, where it is the
            ' second column.
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)

            ' Int16 column, so a cell holds a whole number from -32768 to 32767 and MaxLength does
            ' not apply. The row setter for Calc_K admits a narrower list, "0|1".
            dcCalc_K = New System.Data.DataColumn("Calc_K", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_K)

            dcCodFis = New System.Data.DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Sixteen characters, the second-widest limit among the columns flagged "PK", after
            ' CognNom.
            dcCodFis.MaxLength = 16
            ' Flagged "PK" but left out of the unique constraint, so two rows may hold the same
            ' CodFis without the table raising anything. The key role exists only for code that
            ' reads the extended property.
            dcCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCodFis)

            dcCognNom = New System.Data.DataColumn("CognNom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Forty characters, the widest of the five columns that carry the "PK" entry.
            dcCognNom.MaxLength = 40
            ' Carries the same "PK" entry as CodFis and, like it, is not in the constraint, so the
            ' table accepts duplicate values.
            dcCognNom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCognNom)

            dcCodAna = New System.Data.DataColumn("CodAna", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Twelve characters at most.
            dcCodAna.MaxLength = 12
            ' This is the last column given the "PK" entry. Five columns carry the entry
            ' (ChiavePadre, ChiaveCustom, CodFis, CognNom and CodAna), and two of them are in the
            ' unique constraint.
            dcCodAna.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCodAna)

            dcDatVarCar = New System.Data.DataColumn("DatVarCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Eight characters, the same limit as DatVarAna, DatNas, IniPer, FinPer and DatVarCes.
            dcDatVarCar.MaxLength = 8
            MyBase.Columns.Add(dcDatVarCar)

            dcOraVarCar = New System.Data.DataColumn("OraVarCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Six characters, the same as OraVarAna.
            dcOraVarCar.MaxLength = 6
            MyBase.Columns.Add(dcOraVarCar)

            dcDatVarAna = New System.Data.DataColumn("DatVarAna", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Eight characters, like DatVarCar two columns above.
            dcDatVarAna.MaxLength = 8
            MyBase.Columns.Add(dcDatVarAna)

            dcOraVarAna = New System.Data.DataColumn("OraVarAna", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Six characters, like OraVarCar.
            dcOraVarAna.MaxLength = 6
            MyBase.Columns.Add(dcOraVarAna)

            dcSesso = New System.Data.DataColumn("Sesso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' One character. The row setter for Sesso checks the incoming value against the list "
            ' |M|F" before writing.
            dcSesso.MaxLength = 1
            MyBase.Columns.Add(dcSesso)

            dcCodComNas = New System.Data.DataColumn("CodComNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Four characters, the same as CodComRes and CodComAbPrinc.
            dcCodComNas.MaxLength = 4
            MyBase.Columns.Add(dcCodComNas)

            dcComNas = New System.Data.DataColumn("ComNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Twenty-four characters, four more than ComRes and ComAbPrinc allow.
            dcComNas.MaxLength = 24
            MyBase.Columns.Add(dcComNas)

            dcProNas = New System.Data.DataColumn("ProNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Two characters, matching ProRes.
            dcProNas.MaxLength = 2
            MyBase.Columns.Add(dcProNas)

            dcDatNas = New System.Data.DataColumn("DatNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Eight characters, like the other eight-character columns listed at DatVarCar.
            dcDatNas.MaxLength = 8
            MyBase.Columns.Add(dcDatNas)

            ' Int16 column whose row setter checks values against the list "0|1".
            dcOccPrev = New System.Data.DataColumn("OccPrev", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOccPrev)

            ' Decimal column with no MaxLength. It stores a fractional value such as 0.25 exactly,
            ' and the row reads it through GetFieldDec rather than the Long helper.
            dcPart = New System.Data.DataColumn("Part", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPart)

            ' Int16. Its row setter passes the value to SetField without a list check.
            dcCalcMesi = New System.Data.DataColumn("CalcMesi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcMesi)

            ' Int16, written by its row setter without a list check, like CalcMesi.
            dcMesi = New System.Data.DataColumn("Mesi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMesi)

            dcQualifica = New System.Data.DataColumn("Qualifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' One character. The row setter checks values against " |A|B|R".
            dcQualifica.MaxLength = 1
            MyBase.Columns.Add(dcQualifica)

            dcBarCreImp = New System.Data.DataColumn("BarCreImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' One character, written through a row property that has no list check.
            dcBarCreImp.MaxLength = 1
            MyBase.Columns.Add(dcBarCreImp)

            dcCodComRes = New System.Data.DataColumn("CodComRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Four characters.
            dcCodComRes.MaxLength = 4
            MyBase.Columns.Add(dcCodComRes)

            dcComRes = New System.Data.DataColumn("ComRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Twenty characters, the same as ComAbPrinc.
            dcComRes.MaxLength = 20
            MyBase.Columns.Add(dcComRes)

            dcProRes = New System.Data.DataColumn("ProRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Two characters, the same as ProNas.
            dcProRes.MaxLength = 2
            MyBase.Columns.Add(dcProRes)

            dcIndRes = New System.Data.DataColumn("IndRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Twenty-four characters, the same limit as ComNas.
            dcIndRes.MaxLength = 24
            MyBase.Columns.Add(dcIndRes)

            dcCapRes = New System.Data.DataColumn("CapRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Five characters at most, so "12345" fits and "123456" is refused.
            dcCapRes.MaxLength = 5
            MyBase.Columns.Add(dcCapRes)

            dcTelefono = New System.Data.DataColumn("Telefono", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Fourteen characters at most.
            dcTelefono.MaxLength = 14
            MyBase.Columns.Add(dcTelefono)

            dcCodComAbPrinc = New System.Data.DataColumn("CodComAbPrinc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Four characters, like CodComNas and CodComRes.
            dcCodComAbPrinc.MaxLength = 4
            MyBase.Columns.Add(dcCodComAbPrinc)

            dcComAbPrinc = New System.Data.DataColumn("ComAbPrinc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Twenty characters, like ComRes.
            dcComAbPrinc.MaxLength = 20
            MyBase.Columns.Add(dcComAbPrinc)

            ' The first Int64 column. A cell takes a whole number from -9,223,372,036,854,775,808
            ' to 9,223,372,036,854,775,807, and the row reads it through GetFieldlong, which also
            ' receives a bolNegative flag.
            dcCapSocAcc = New System.Data.DataColumn("CapSocAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCapSocAcc)

            dcAttQuoRA = New System.Data.DataColumn("AttQuoRA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' One character.
            dcAttQuoRA.MaxLength = 1
            MyBase.Columns.Add(dcAttQuoRA)

            ' Int64 like CapSocAcc. Numeric columns have no string length rule, so nothing limits
            ' the digits apart from the Int64 range.
            dcRitRiatt = New System.Data.DataColumn("RitRiatt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRitRiatt)

            dcBarPart = New System.Data.DataColumn("BarPart", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' One character.
            dcBarPart.MaxLength = 1
            MyBase.Columns.Add(dcBarPart)

            ' Int64. CalcRedDom, added later, is a separate Int16 column, and the schema sets no
            ' link between the two.
            dcRedDom = New System.Data.DataColumn("RedDom", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedDom)

            ' Int64. CalcRedFabb and MaggRedFabb are independent columns, and nothing here keeps
            ' them in step with this one.
            dcRedFabb = New System.Data.DataColumn("RedFabb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedFabb)

            ' Int16 column whose row setter has no list check.
            dcCalcMaggRedd = New System.Data.DataColumn("CalcMaggRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcMaggRedd)

            ' Int64, read with the bolNegative overload pattern like the other Long columns.
            dcMaggRedFabb = New System.Data.DataColumn("MaggRedFabb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggRedFabb)

            dcRedAgr = New System.Data.DataColumn("RedAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedAgr)

            ' Int64.
            dcRedImmEst = New System.Data.DataColumn("RedImmEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedImmEst)

            dcSocNoIAP = New System.Data.DataColumn("SocNoIAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' One character.
            dcSocNoIAP.MaxLength = 1
            MyBase.Columns.Add(dcSocNoIAP)

            ' Int16. The row setter for SoggContr checks against "0|1|2|3", the longest numeric
            ' list in this table.
            dcSoggContr = New System.Data.DataColumn("SoggContr", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSoggContr)

            ' Int16 with the list "0|1" in its row setter. PassCreditiRU, PassQuadroRM and
            ' CreaFro740 below use the same list.
            dcPassQuadroRP = New System.Data.DataColumn("PassQuadroRP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPassQuadroRP)

            dcPassCreditiRU = New System.Data.DataColumn("PassCreditiRU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPassCreditiRU)

            dcPassQuadroRM = New System.Data.DataColumn("PassQuadroRM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPassQuadroRM)

            dcCreaFro740 = New System.Data.DataColumn("CreaFro740", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreaFro740)

            ' Int64. The expression argument is Nothing, so the table does not compute this column
            ' from other columns and it holds whatever code writes. Reddito_Ires, added further
            ' down, is a separate cell of the same type.
            dcReddito = New System.Data.DataColumn("Reddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddito)

            ' Int64. ReddIrpef_Ires, added later, is its separate counterpart, and the schema has
            ' no rule that the two agree.
            dcReddIrpef = New System.Data.DataColumn("ReddIrpef", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddIrpef)

            dcRiserve = New System.Data.DataColumn("Riserve", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRiserve)

            dcRedMin = New System.Data.DataColumn("RedMin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedMin)

            ' The three N14 columns here and the three N14 columns ending in _Ires, added later,
            ' are six independent Int64 cells.
            dcN14DiPeriodo = New System.Data.DataColumn("N14DiPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DiPeriodo)

            dcN14Piena = New System.Data.DataColumn("N14Piena", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14Piena)

            dcN14LavAut = New System.Data.DataColumn("N14LavAut", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14LavAut)

            dcRitAcc = New System.Data.DataColumn("RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRitAcc)

            dcAltriCred = New System.Data.DataColumn("AltriCred", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltriCred)

            ' Int64. Because there is no expression, no sum is formed here from the other credit
            ' columns, so the value must be written by code.
            dcCreImp_Tot = New System.Data.DataColumn("CreImp_Tot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreImp_Tot)

            dcTassSep = New System.Data.DataColumn("TassSep", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTassSep)

            dcTassSepAcc = New System.Data.DataColumn("TassSepAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTassSepAcc)

            dcRedEstero = New System.Data.DataColumn("RedEstero", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedEstero)

            dcImpoEstero = New System.Data.DataColumn("ImpoEstero", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpoEstero)

            dcImpEstFigu = New System.Data.DataColumn("ImpEstFigu", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpEstFigu)

            dcTotImpFig = New System.Data.DataColumn("TotImpFig", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpFig)

            dcReddEst = New System.Data.DataColumn("ReddEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddEst)

            dcImpEstCorr = New System.Data.DataColumn("ImpEstCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpEstCorr)

            dcImpEstPrec = New System.Data.DataColumn("ImpEstPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpEstPrec)

            dcImpSosDedEx = New System.Data.DataColumn("ImpSosDedEx", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSosDedEx)

            dcN12 = New System.Data.DataColumn("N12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN12)

            dcUtiDistr = New System.Data.DataColumn("UtiDistr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUtiDistr)

            dcImpUtiDistr = New System.Data.DataColumn("ImpUtiDistr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpUtiDistr)

            dcCreImpAreeSva = New System.Data.DataColumn("CreImpAreeSva", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreImpAreeSva)

            dcRappAgenzia = New System.Data.DataColumn("RappAgenzia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRappAgenzia)

            dcRitAgenzia = New System.Data.DataColumn("RitAgenzia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRitAgenzia)

            dcReddRic = New System.Data.DataColumn("ReddRic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddRic)

            dcN18c2 = New System.Data.DataColumn("N18c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c2)

            dcN18c5 = New System.Data.DataColumn("N18c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c5)

            dcN18c6 = New System.Data.DataColumn("N18c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c6)

            dcN18c7 = New System.Data.DataColumn("N18c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c7)

            ' N1ReddPerd and N1ReddPerd_Ill are two separate Int64 columns, and neither is derived
            ' from the other.
            dcN1ReddPerd = New System.Data.DataColumn("N1ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1ReddPerd)

            dcN1ReddPerd_Ill = New System.Data.DataColumn("N1ReddPerd_Ill", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1ReddPerd_Ill)

            dcN2ReddPerd = New System.Data.DataColumn("N2ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2ReddPerd)

            dcN2ReddPerd_Ill = New System.Data.DataColumn("N2ReddPerd_Ill", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2ReddPerd_Ill)

            dcN3ReddPerd = New System.Data.DataColumn("N3ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN3ReddPerd)

            dcTotReddEsZFU = New System.Data.DataColumn("TotReddEsZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotReddEsZFU)

            dcProvNolImbar = New System.Data.DataColumn("ProvNolImbar", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvNolImbar)

            dcPerdRF_Z = New System.Data.DataColumn("PerdRF_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRF_Z)

            dcPerdRG_Z = New System.Data.DataColumn("PerdRG_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRG_Z)

            dcPerdRH_Z = New System.Data.DataColumn("PerdRH_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRH_Z)

            dcPerdRE = New System.Data.DataColumn("PerdRE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRE)

            dcPerdRHDiCuiIll_Z = New System.Data.DataColumn("PerdRHDiCuiIll_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRHDiCuiIll_Z)

            dcN19c2 = New System.Data.DataColumn("N19c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN19c2)

            dcN20c2 = New System.Data.DataColumn("N20c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN20c2)

            dcN21 = New System.Data.DataColumn("N21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN21)

            dcN21c2 = New System.Data.DataColumn("N21c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN21c2)

            ' Int64. TotUtil_Ires, added later, is a separate column of the same type.
            dcTotUtil = New System.Data.DataColumn("TotUtil", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotUtil)

            dcTerDom = New System.Data.DataColumn("TerDom", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTerDom)

            ' Each Bis column is added right after its base column (TerDom/TerDomBis,
            ' TerAgr/TerAgrBis and, further down, N6ReddPerd/N6ReddPerdBis) and is an Int64 cell
            ' of its own.
            dcTerDomBis = New System.Data.DataColumn("TerDomBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTerDomBis)

            dcTerAgr = New System.Data.DataColumn("TerAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTerAgr)

            dcTerAgrBis = New System.Data.DataColumn("TerAgrBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTerAgrBis)

            dcN6ReddPerd = New System.Data.DataColumn("N6ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN6ReddPerd)

            dcN6ReddPerdBis = New System.Data.DataColumn("N6ReddPerdBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN6ReddPerdBis)

            dcMaggReddDom = New System.Data.DataColumn("MaggReddDom", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggReddDom)

            dcMaggReddAgr = New System.Data.DataColumn("MaggReddAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggReddAgr)

            ' The five N16 columns are Int64, and rows read them through GetFieldlong.
            dcN16Somme = New System.Data.DataColumn("N16Somme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Somme)

            dcN16Contr = New System.Data.DataColumn("N16Contr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Contr)

            dcN16Inden = New System.Data.DataColumn("N16Inden", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Inden)

            ' Int64. CalcN16Enasarco, an Int16 column added later, is separate from it.
            dcN16Enasarco = New System.Data.DataColumn("N16Enasarco", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Enasarco)

            dcN16c1 = New System.Data.DataColumn("N16c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16c1)

            ' The N17 columns are not added in the order of their suffixes: c37 follows c3, c38
            ' follows c8, and c29 to c36 come before c22 to c26. Column order follows these
            ' statements, not the suffix numbers.
            dcN17c2 = New System.Data.DataColumn("N17c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c2)

            dcN17c3 = New System.Data.DataColumn("N17c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c3)

            dcN17c37 = New System.Data.DataColumn("N17c37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c37)

            dcN17c4 = New System.Data.DataColumn("N17c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c4)

            dcN17c5 = New System.Data.DataColumn("N17c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c5)

            dcN17c6 = New System.Data.DataColumn("N17c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c6)

            dcN17c7 = New System.Data.DataColumn("N17c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c7)

            dcN17c8 = New System.Data.DataColumn("N17c8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c8)

            dcN17c38 = New System.Data.DataColumn("N17c38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c38)

            dcN17c10 = New System.Data.DataColumn("N17c10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c10)

            dcN17c11 = New System.Data.DataColumn("N17c11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c11)

            dcN17c12 = New System.Data.DataColumn("N17c12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c12)

            dcN17c13 = New System.Data.DataColumn("N17c13", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c13)

            dcN17c14 = New System.Data.DataColumn("N17c14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c14)

            dcN17c15 = New System.Data.DataColumn("N17c15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c15)

            dcN17c16 = New System.Data.DataColumn("N17c16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c16)

            dcN17c17 = New System.Data.DataColumn("N17c17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c17)

            dcN17c18 = New System.Data.DataColumn("N17c18", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c18)

            dcN17c19 = New System.Data.DataColumn("N17c19", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c19)

            dcN17c20 = New System.Data.DataColumn("N17c20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c20)

            dcN17c21 = New System.Data.DataColumn("N17c21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c21)

            ' c29 through c36 are added here, before c22 to c26, so they sit earlier in the table.
            dcN17c29 = New System.Data.DataColumn("N17c29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c29)

            dcN17c30 = New System.Data.DataColumn("N17c30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c30)

            dcN17c31 = New System.Data.DataColumn("N17c31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c31)

            dcN17c32 = New System.Data.DataColumn("N17c32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c32)

            dcN17c33 = New System.Data.DataColumn("N17c33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c33)

            dcN17c34 = New System.Data.DataColumn("N17c34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c34)

            dcN17c35 = New System.Data.DataColumn("N17c35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c35)

            dcN17c36 = New System.Data.DataColumn("N17c36", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c36)

            dcN17c22 = New System.Data.DataColumn("N17c22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c22)

            dcN17c23 = New System.Data.DataColumn("N17c23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c23)

            dcN17c24 = New System.Data.DataColumn("N17c24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c24)

            dcN17c25 = New System.Data.DataColumn("N17c25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c25)

            dcN17c26 = New System.Data.DataColumn("N17c26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c26)

            ' The N17Mutui columns are four separate Int64 cells.
            dcN17MutuiAgr = New System.Data.DataColumn("N17MutuiAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiAgr)

            dcN17MutuiAgrNew = New System.Data.DataColumn("N17MutuiAgrNew", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiAgrNew)

            dcN17MutuiImm = New System.Data.DataColumn("N17MutuiImm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiImm)

            dcN17MutuiMan = New System.Data.DataColumn("N17MutuiMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiMan)

            dcN17Spese = New System.Data.DataColumn("N17Spese", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17Spese)

            dcN17ErogStudio = New System.Data.DataColumn("N17ErogStudio", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogStudio)

            dcN17ErogSpett = New System.Data.DataColumn("N17ErogSpett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogSpett)

            dcN17ErogMusic = New System.Data.DataColumn("N17ErogMusic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogMusic)

            dcN17ErogSocc = New System.Data.DataColumn("N17ErogSocc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogSocc)

            dcN17ErogVenezia = New System.Data.DataColumn("N17ErogVenezia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogVenezia)

            dcN17ErogCalamStraord = New System.Data.DataColumn("N17ErogCalamStraord", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogCalamStraord)

            dcN17AltriOneri = New System.Data.DataColumn("N17AltriOneri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17AltriOneri)

            dcN17Verde = New System.Data.DataColumn("N17Verde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17Verde)

            dcN17VerdeCond = New System.Data.DataColumn("N17VerdeCond", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17VerdeCond)

            dcN17ErogONLUS = New System.Data.DataColumn("N17ErogONLUS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogONLUS)

            dcN17ErogOV = New System.Data.DataColumn("N17ErogOV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogOV)

            dcQuoRit = New System.Data.DataColumn("QuoRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuoRit)

            ' This is the first column ending in _Ires. It is an Int64 cell separate from Reddito,
            ' whose name it extends.
            dcReddito_Ires = New System.Data.DataColumn("Reddito_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddito_Ires)

            dcReddIrpef_Ires = New System.Data.DataColumn("ReddIrpef_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddIrpef_Ires)

            dcReddPerdOrd = New System.Data.DataColumn("ReddPerdOrd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddPerdOrd)

            dcReddPerdOrd_Ill = New System.Data.DataColumn("ReddPerdOrd_Ill", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddPerdOrd_Ill)

            dcReddPerdSempl = New System.Data.DataColumn("ReddPerdSempl", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddPerdSempl)

            dcReddPerdSemp_Ill = New System.Data.DataColumn("ReddPerdSemp_Ill", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddPerdSemp_Ill)

            dcReddMinRidTOT = New System.Data.DataColumn("ReddMinRidTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddMinRidTOT)

            dcN21_Ires = New System.Data.DataColumn("N21_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN21_Ires)

            dcTotUtil_Ires = New System.Data.DataColumn("TotUtil_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotUtil_Ires)

            dcReddIrpefNoImpr = New System.Data.DataColumn("ReddIrpefNoImpr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddIrpefNoImpr)

            ' This name ends in _Ire, not _Ires like the names around it, so code that looks the
            ' column up by name must use this exact spelling.
            dcReddIrpefNoImpr_Ire = New System.Data.DataColumn("ReddIrpefNoImpr_Ire", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddIrpefNoImpr_Ire)

            dcN22c1 = New System.Data.DataColumn("N22c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN22c1)

            dcN22c2 = New System.Data.DataColumn("N22c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN22c2)

            ' Int64, separate from N14DiPeriodo. Writing one leaves the other untouched.
            dcN14DiPeriodo_Ires = New System.Data.DataColumn("N14DiPeriodo_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DiPeriodo_Ires)

            dcN14Piena_Ires = New System.Data.DataColumn("N14Piena_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14Piena_Ires)

            dcN14LavAut_Ires = New System.Data.DataColumn("N14LavAut_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14LavAut_Ires)

            dcN23 = New System.Data.DataColumn("N23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN23)

            dcN24 = New System.Data.DataColumn("N24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN24)

            dcN25 = New System.Data.DataColumn("N25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN25)

            ' Int64. N26DiCui30 and N26DiCui60 are separate cells, and the table forms no total of
            ' them.
            dcN26DiCui30 = New System.Data.DataColumn("N26DiCui30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26DiCui30)

            dcN26DiCui60 = New System.Data.DataColumn("N26DiCui60", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26DiCui60)

            ' Int16 column whose row setter writes without a list check.
            dcCalcRappAgenzia = New System.Data.DataColumn("CalcRappAgenzia", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRappAgenzia)

            dcCalcRitAgenzia = New System.Data.DataColumn("CalcRitAgenzia", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRitAgenzia)

            dcCalcN16Enasarco = New System.Data.DataColumn("CalcN16Enasarco", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN16Enasarco)

            dcSocNoAnag = New System.Data.DataColumn("SocNoAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' One character.
            dcSocNoAnag.MaxLength = 1
            MyBase.Columns.Add(dcSocNoAnag)

            dcTotOneriDeduc = New System.Data.DataColumn("TotOneriDeduc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotOneriDeduc)

            dcTotOneriDetr = New System.Data.DataColumn("TotOneriDetr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotOneriDetr)

            dcStato = New System.Data.DataColumn("Stato", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Two characters. The entries of the Stato setter's list, such as " 1" and "11", fit
            ' this width.
            dcStato.MaxLength = 2
            MyBase.Columns.Add(dcStato)

            dcIniPer = New System.Data.DataColumn("IniPer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Eight characters, matching FinPer.
            dcIniPer.MaxLength = 8
            MyBase.Columns.Add(dcIniPer)

            dcFinPer = New System.Data.DataColumn("FinPer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFinPer.MaxLength = 8
            MyBase.Columns.Add(dcFinPer)

            ' Int16. CalcRedFabb, CalcRedDom and CalcRedAgr are written by row setters with no
            ' list check.
            dcCalcRedFabb = New System.Data.DataColumn("CalcRedFabb", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRedFabb)

            dcCalcRedDom = New System.Data.DataColumn("CalcRedDom", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRedDom)

            dcCalcRedAgr = New System.Data.DataColumn("CalcRedAgr", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRedAgr)

            dcEMail = New System.Data.DataColumn("EMail", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Fifty characters, the widest string column in the table.
            dcEMail.MaxLength = 50
            MyBase.Columns.Add(dcEMail)

            dcNonInviareMail = New System.Data.DataColumn("NonInviareMail", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' One character, like MailInviataProsp and LasProspRipUt.
            dcNonInviareMail.MaxLength = 1
            MyBase.Columns.Add(dcNonInviareMail)

            dcMailInviataProsp = New System.Data.DataColumn("MailInviataProsp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataProsp.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataProsp)

            dcLasProspRipUt = New System.Data.DataColumn("LasProspRipUt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasProspRipUt.MaxLength = 1
            MyBase.Columns.Add(dcLasProspRipUt)

            ' Int64.
            dcLavAut = New System.Data.DataColumn("LavAut", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcLavAut)

            dcN17ErogCalam = New System.Data.DataColumn("N17ErogCalam", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogCalam)

            ' N17c28 is added here, after the other N17 columns above, so its ordinal sits far
            ' from those of c26 and c29.
            dcN17c28 = New System.Data.DataColumn("N17c28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c28)

            ' The Calc columns for TerDom, TerDomBis, TerAgr, TerAgrBis, N6ReddPerd and
            ' N6ReddPerdBis are six separate Int16 columns.
            dcCalcTerDom = New System.Data.DataColumn("CalcTerDom", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcTerDom)

            dcCalcTerDomBis = New System.Data.DataColumn("CalcTerDomBis", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcTerDomBis)

            dcCalcTerAgr = New System.Data.DataColumn("CalcTerAgr", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcTerAgr)

            dcCalcTerAgrBis = New System.Data.DataColumn("CalcTerAgrBis", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcTerAgrBis)

            dcCalcN6ReddPerd = New System.Data.DataColumn("CalcN6ReddPerd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN6ReddPerd)

            dcCalcN6ReddPerdBis = New System.Data.DataColumn("CalcN6ReddPerdBis", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN6ReddPerdBis)

            ' Int16 whose row setter checks values against "0|1".
            dcStampa = New System.Data.DataColumn("Stampa", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStampa)

            dcDedAceTraspCons = New System.Data.DataColumn("DedAceTraspCons", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceTraspCons)

            dcS411 = New System.Data.DataColumn("S411", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS411)

            dcTotReddZES = New System.Data.DataColumn("TotReddZES", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotReddZES)

            ' Int16. CalcTassSep and CalcTassSepAcc are both written without a list check.
            dcCalcTassSep = New System.Data.DataColumn("CalcTassSep", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcTassSep)

            dcCalcTassSepAcc = New System.Data.DataColumn("CalcTassSepAcc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcTassSepAcc)

            dcDatVarCes = New System.Data.DataColumn("DatVarCes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Eight characters.
            dcDatVarCes.MaxLength = 8
            MyBase.Columns.Add(dcDatVarCes)

            dcAttrManQuoSocio = New System.Data.DataColumn("AttrManQuoSocio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' One character.
            dcAttrManQuoSocio.MaxLength = 1
            MyBase.Columns.Add(dcAttrManQuoSocio)

            ' N17c40, N17c41 and N17c42 are the last N17 columns added.
            dcN17c40 = New System.Data.DataColumn("N17c40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c40)

            dcN17c41 = New System.Data.DataColumn("N17c41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c41)

            dcN17c42 = New System.Data.DataColumn("N17c42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c42)

            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Three characters. Sys_NumArc is the third of the four key columns.
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)

            ' Int32 rather than Int64, and the row property reads it through GetFieldInt.
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' A row whose Sys_Identity is null cannot be added. With AutoIncrement set below, new
            ' rows get a value, so this rule matters when code sets the cell to DBNull.
            dcSys_Identity.AllowDBNull = False
            ' AutoIncrement gives new rows the next counter value. In an empty table with seed 1
            ' and step 1, the first new row gets 1, the second 2 and the third 3.
            dcSys_Identity.AutoIncrement = True
            ' The seed is the first value handed out.
            dcSys_Identity.AutoIncrementSeed = 1
            ' A step of 1 keeps consecutive new rows one apart, whereas a step of 2 would give 1,
            ' 3, 5.
            dcSys_Identity.AutoIncrementStep = 1
            ' As the fourth key column, Sys_Identity makes the key combinations of new rows differ
            ' through the counter, even when the other three key columns repeat.
            MyBase.Columns.Add(dcSys_Identity)

            dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' No DefaultValue is set, so a new row starts with Sys_NumDic null, and Rows.Add
            ' throws NoNullAllowedException unless code assigns the column first.
            dcSys_NumDic.AllowDBNull = False
            ' This is the last column added, so the constraint that follows refers only to columns
            ' already in this table.
            MyBase.Columns.Add(dcSys_NumDic)

            ' Passing True makes these four columns the table's PrimaryKey. Rows.Find therefore
            ' needs four values, given in this order. Uniqueness covers only the combination of
            ' the four columns, not any single one of them. String key values are compared without
            ' regard to case, unless CaseSensitive is set on the table or on bridator data set. An
            ' added or changed row that repeats an existing combination throws a
            ' ConstraintException. The constraint name must not be used by any other constraint on
            ' this table.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_011", New System.Data.DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))


        End Sub

    End Class

End Class

Partial Public Class ds750_011
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_011Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The getter reads through GetFieldShort. The setter writes through SetField(Of Short)
        ''' after the list test below.
        ''' </summary>
        Public Property Calc_K() As Short
            Get
                ' Me(column) is the row's default Item property, so the helper receives the cell's
                ' current value as Object, not the column, and the name is passed separately.
                Return MyBase.GetFieldShort(Me(dt750_011.Calc_KColumn), dt750_011.Calc_KColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Contains is a substring test on the text of the Short. Value 1 becomes "1",
                ' which is found in "0|1", so it is written. Value 2 becomes "2", which is not
                ' found, so it is refused, and -1 becomes "-1" and is refused as well.
                Dim strValues As String = "0|1"
                ' A rejected value raises no exception, so the column keeps bridator previous value. A
                ' caller can only tell the write was refused by reading the property back.
                If Not strValues.Contains(value.ToString) Then
                    ' String.Format puts the refused value in place of {0}. MsgBox is modal, so
                    ' the calling thread waits until the dialog is closed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_K della tabella 750_011", value.ToString))
                Else
                    ' This is reached when the value's text was found in the list. The explicit Of
                    ' Short matches the Int16 column type.
                    MyBase.SetField(Of Short)(Me(dt750_011.Calc_KColumn), value, dt750_011.Calc_KColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' No check in this setter. Any string goes to SetField, and the length rule in play is the
        ''' column's MaxLength of 16.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodFisColumn), dt750_011.CodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' CodFis carries the "PK" extended property, but it is outside the unique
                ' constraint, so writing a value that another row already has raises nothing at
                ' the table level.
                MyBase.SetField(Of String)(Me(dt750_011.CodFisColumn), value, dt750_011.CodFisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Forty-character column flagged "PK". The setter adds no checks of its own.
        ''' </summary>
        Public Property CognNom() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CognNomColumn), dt750_011.CognNomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' As with CodFis, the table's constraint does not refuse a duplicate value here.
                MyBase.SetField(Of String)(Me(dt750_011.CognNomColumn), value, dt750_011.CognNomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Twelve-character column, the last of those flagged "PK".
        ''' </summary>
        Public Property CodAna() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodAnaColumn), dt750_011.CodAnaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Written without checks, so the table allows duplicate values across rows.
                MyBase.SetField(Of String)(Me(dt750_011.CodAnaColumn), value, dt750_011.CodAnaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Plain string property with no validation in either accessor. Eight characters fit in the
        ''' cell.
        ''' </summary>
        Public Property DatVarCar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.DatVarCarColumn), dt750_011.DatVarCarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The value goes to SetField as received, and the column's MaxLength of 8 is the
                ' limit applied when it reaches the cell.
                MyBase.SetField(Of String)(Me(dt750_011.DatVarCarColumn), value, dt750_011.DatVarCarColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Six-character column, written without checks.
        ''' </summary>
        Public Property OraVarCar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.OraVarCarColumn), dt750_011.OraVarCarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.OraVarCarColumn), value, dt750_011.OraVarCarColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as DatVarCar, with eight characters.
        ''' </summary>
        Public Property DatVarAna() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.DatVarAnaColumn), dt750_011.DatVarAnaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.DatVarAnaColumn), value, dt750_011.DatVarAnaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as OraVarCar, with six characters.
        ''' </summary>
        Public Property OraVarAna() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.OraVarAnaColumn), dt750_011.OraVarAnaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.OraVarAnaColumn), value, dt750_011.OraVarAnaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The getter has no check. The setter tests the value against a list before writing.
        ''' </summary>
        Public Property Sesso() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.SessoColumn), dt750_011.SessoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Contains compares ordinally, so case matters. "M" is found and written, while
                ' "m" and "X" are not found and are refused.
                Dim strValues As String = " |M|F"
                ' value.ToString on Nothing throws NullReferenceException before the test runs, so
                ' this setter needs a value other than Nothing.
                If Not strValues.Contains(value.ToString) Then
                    ' The refused value is shown, and the setter returns without writing, so the
                    ' cell keeps its old content.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Sesso della tabella 750_011", value.ToString))
                Else
                    ' Written after the list test has succeeded.
                    MyBase.SetField(Of String)(Me(dt750_011.SessoColumn), value, dt750_011.SessoColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Four-character column with no checks.
        ''' </summary>
        Public Property CodComNas() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodComNasColumn), dt750_011.CodComNasColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CodComNasColumn), value, dt750_011.CodComNasColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Twenty-four-character column with no checks.
        ''' </summary>
        Public Property ComNas() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ComNasColumn), dt750_011.ComNasColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ComNasColumn), value, dt750_011.ComNasColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Two-character column with no checks.
        ''' </summary>
        Public Property ProNas() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ProNasColumn), dt750_011.ProNasColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ProNasColumn), value, dt750_011.ProNasColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Eight-character column with no checks.
        ''' </summary>
        Public Property DatNas() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.DatNasColumn), dt750_011.DatNasColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.DatNasColumn), value, dt750_011.DatNasColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Int16 property whose setter checks against the list "0|1".
        ''' </summary>
        Public Property OccPrev() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_011.OccPrevColumn), dt750_011.OccPrevColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Value 0 gives "0", which is found and written. Value 5 gives "5", which is not
                ' in "0|1", so the message is shown.
                Dim strValues As String = "0|1"
                If Not strValues.Contains(value.ToString) Then
                    ' The message text names the column OccPrev, so copying this setter for
                    ' another column requires changing this text as well.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna OccPrev della tabella 750_011", value.ToString))
                Else
                    ' Runs for values whose text was found in the list.
                    MyBase.SetField(Of Short)(Me(dt750_011.OccPrevColumn), value, dt750_011.OccPrevColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Overloads marks this as one of two Part properties. This one reads and writes, and the
        ''' other only reads.
        ''' </summary>
        Public Overloads Property Part() As Decimal
            Get
                ' The third argument to GetFieldDec is fixed at False here. Callers wanting a
                ' different flag use Part(True).
                Return MyBase.GetFieldDec(Me(dt750_011.PartColumn), dt750_011.PartColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' SetField(Of Decimal) matches the column's Decimal type.
                MyBase.SetField(Of Decimal)(Me(dt750_011.PartColumn), value, dt750_011.PartColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only form that passes the caller's flag straight to GetFieldDec. No setter takes a
        ''' flag, so writes go through the parameterless Part.
        ''' </summary>
        Public Overloads ReadOnly Property Part(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_011.PartColumn), dt750_011.PartColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Int16 property without a list check.
        ''' </summary>
        Public Property CalcMesi() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_011.CalcMesiColumn), dt750_011.CalcMesiColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The Short is passed to SetField without a list test.
                MyBase.SetField(Of Short)(Me(dt750_011.CalcMesiColumn), value, dt750_011.CalcMesiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same as CalcMesi: an unchecked Int16.
        ''' </summary>
        Public Property Mesi() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_011.MesiColumn), dt750_011.MesiColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Of Short)(Me(dt750_011.MesiColumn), value, dt750_011.MesiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String property with a checked setter, using the list " |A|B|R".
        ''' </summary>
        Public Property Qualifica() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.QualificaColumn), dt750_011.QualificaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Ordinal substring test. "A" and "R" are found and written, while "a" and "C" are
                ' refused.
                Dim strValues As String = " |A|B|R"
                ' A value of Nothing throws NullReferenceException at value.ToString, before the
                ' test.
                If Not strValues.Contains(value.ToString) Then
                    ' On refusal the cell keeps its previous value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Qualifica della tabella 750_011", value.ToString))
                Else
                    ' Written once the test has passed.
                    MyBase.SetField(Of String)(Me(dt750_011.QualificaColumn), value, dt750_011.QualificaColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' One-character column with no checks.
        ''' </summary>
        Public Property BarCreImp() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.BarCreImpColumn), dt750_011.BarCreImpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.BarCreImpColumn), value, dt750_011.BarCreImpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Four-character column with no checks.
        ''' </summary>
        Public Property CodComRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodComResColumn), dt750_011.CodComResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CodComResColumn), value, dt750_011.CodComResColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Twenty-character column with no checks.
        ''' </summary>
        Public Property ComRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ComResColumn), dt750_011.ComResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ComResColumn), value, dt750_011.ComResColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Two-character column with no checks.
        ''' </summary>
        Public Property ProRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ProResColumn), dt750_011.ProResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ProResColumn), value, dt750_011.ProResColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Twenty-four-character column with no checks.
        ''' </summary>
        Public Property IndRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.IndResColumn), dt750_011.IndResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.IndResColumn), value, dt750_011.IndResColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Five-character column with no checks.
        ''' </summary>
        Public Property CapRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CapResColumn), dt750_011.CapResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CapResColumn), value, dt750_011.CapResColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Fourteen-character column with no checks.
        ''' </summary>
        Public Property Telefono() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.TelefonoColumn), dt750_011.TelefonoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.TelefonoColumn), value, dt750_011.TelefonoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Four-character column with no checks.
        ''' </summary>
        Public Property CodComAbPrinc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodComAbPrincColumn), dt750_011.CodComAbPrincColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CodComAbPrincColumn), value, dt750_011.CodComAbPrincColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Twenty-character column with no checks.
        ''' </summary>
        Public Property ComAbPrinc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ComAbPrincColumn), dt750_011.ComAbPrincColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ComAbPrincColumn), value, dt750_011.ComAbPrincColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Long property. Reads go through GetFieldlong with False fixed as the third argument, and
        ''' writes go through SetField(Of Long).
        ''' </summary>
        Public Overloads Property CapSocAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.CapSocAccColumn), dt750_011.CapSocAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The value is passed as given, with no range or sign rule applied in this setter.
                MyBase.SetField(Of Long)(Me(dt750_011.CapSocAccColumn), value, dt750_011.CapSocAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that passes the caller's Boolean to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property CapSocAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.CapSocAccColumn), dt750_011.CapSocAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' One-character column with no checks.
        ''' </summary>
        Public Property AttQuoRA() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.AttQuoRAColumn), dt750_011.AttQuoRAColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.AttQuoRAColumn), value, dt750_011.AttQuoRAColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same Long pattern as CapSocAcc.
        ''' </summary>
        Public Overloads Property RitRiatt() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RitRiattColumn), dt750_011.RitRiattColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dt750_011.RitRiattColumn), value, dt750_011.RitRiattColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards bolNegative unchanged.
        ''' </summary>
        Public Overloads ReadOnly Property RitRiatt(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RitRiattColumn), dt750_011.RitRiattColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' One-character column with no checks.
        ''' </summary>
        Public Property BarPart() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.BarPartColumn), dt750_011.BarPartColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.BarPartColumn), value, dt750_011.BarPartColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Long property. CalcRedDom is set on its own, and nothing here updates one from the
        ''' other.
        ''' </summary>
        Public Overloads Property RedDom() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RedDomColumn), dt750_011.RedDomColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dt750_011.RedDomColumn), value, dt750_011.RedDomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public Overloads ReadOnly Property RedDom(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RedDomColumn), dt750_011.RedDomColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pair of overloads. CalcRedFabb and MaggRedFabb are separate properties that this
        ''' setter does not touch.
        ''' </summary>
        Public Overloads Property RedFabb() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RedFabbColumn), dt750_011.RedFabbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dt750_011.RedFabbColumn), value, dt750_011.RedFabbColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public Overloads ReadOnly Property RedFabb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RedFabbColumn), dt750_011.RedFabbColumn.ColumnName, bolNegative)
            End Get
        End Property


    End Class


End Class

Partial Public Class ds750_011
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase



  Public Partial Class _750_011Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


    ''' <summary>
    ''' Int16 is the same type as Short, so this matches the Short properties elsewhere in the row.
    ''' The setter has no list check.
    ''' </summary>
    Public Property CalcMaggRedd() As Int16
      Get
        ' Me.Item(column) is the explicit form of the default indexer written as Me(column) in
        ' other blocks, and both pass the cell value.
        Return Me.GetFieldShort(Me.Item(Me.dt750_011.CalcMaggReddColumn), Me.dt750_011.CalcMaggReddColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' SetField(Of Short) and the Int16 parameter name the same type.
        Me.SetField(Of Short)(Me.Item(Me.dt750_011.CalcMaggReddColumn), Value, Me.dt750_011.CalcMaggReddColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Int64 is the same type as Long, so this is the Long pattern with the other spelling.
    ''' </summary>
    Public Property MaggRedFabb() As Int64
      Get
        ' The third argument is fixed at False, as in the Long getters above.
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.MaggRedFabbColumn), Me.dt750_011.MaggRedFabbColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        ' The value reaches SetField unchanged.
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.MaggRedFabbColumn), Value, Me.dt750_011.MaggRedFabbColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The overload differs only by bridator parameter and has no setter. Writes always go through the
    ''' parameterless setter, which stores the value as given with no sign handling.
    ''' </summary>
    Public ReadOnly Property MaggRedFabb(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.MaggRedFabbColumn), Me.dt750_011.MaggRedFabbColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Same Int64 read and write pattern.
    ''' </summary>
    Public Property RedAgr() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedAgrColumn), Me.dt750_011.RedAgrColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedAgrColumn), Value, Me.dt750_011.RedAgrColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Forwards the caller's flag unchanged.
    ''' </summary>
    Public ReadOnly Property RedAgr(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedAgrColumn), Me.dt750_011.RedAgrColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Same Int64 pattern, with no check on write.
    ''' </summary>
    Public Property RedImmEst() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedImmEstColumn), Me.dt750_011.RedImmEstColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedImmEstColumn), Value, Me.dt750_011.RedImmEstColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Forwards the caller's flag unchanged.
    ''' </summary>
    Public ReadOnly Property RedImmEst(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedImmEstColumn), Me.dt750_011.RedImmEstColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' One-character column with no checks.
    ''' </summary>
    Public Property SocNoIAP() As String
      Get
        Return Me.GetFieldString(Me.Item(Me.dt750_011.SocNoIAPColumn), Me.dt750_011.SocNoIAPColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Of String)(Me.Item(Me.dt750_011.SocNoIAPColumn), Value, Me.dt750_011.SocNoIAPColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Int16 property whose setter checks values against the list "0|1|2|3".
    ''' </summary>
    Public Property SoggContr() As Int16
      Get
        ' GetFieldshort and GetFieldShort name the same member, because Visual Basic identifiers
        ' are not case-sensitive.
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.SoggContrColumn), Me.dt750_011.SoggContrColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' CStr applied to the result of ToString converts a String to a String, so the text is
        ' unchanged. Value 3 gives "3", which is found and written. Value 4 gives "4", which is
        ' refused.
        If Not "0|1|2|3".Contains(CStr(Value.ToString)) Then
          ' A rejected value shows a modal message and the setter returns normally. No exception
          ' is raised, the column keeps bridator previous value, and the caller cannot tell from the
          ' call itself that the write was dropped.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SoggContr della tabella 750_011", CStr(Value.ToString)))
        Else
          ' The Call keyword is optional syntax here. The write happens after the test has passed.
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.SoggContrColumn), Value, Me.dt750_011.SoggContrColumn.ColumnName)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Same "0|1" test as Calc_K: 1 is written and 2 is refused.
    ''' </summary>
    Public Property PassQuadroRP() As Int16
      Get
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.PassQuadroRPColumn), Me.dt750_011.PassQuadroRPColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' Value 0 gives "0", which is found. Value 7 gives "7", which is not.
        If Not "0|1".Contains(CStr(Value.ToString)) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PassQuadroRP della tabella 750_011", CStr(Value.ToString)))
        Else
          ' Reached when the text was found.
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.PassQuadroRPColumn), Value, Me.dt750_011.PassQuadroRPColumn.ColumnName)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Checked Int16 property with the same two-value list.
    ''' </summary>
    Public Property PassCreditiRU() As Int16
      Get
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.PassCreditiRUColumn), Me.dt750_011.PassCreditiRUColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' -1 becomes "-1", which is not in "0|1", so it is refused.
        If Not "0|1".Contains(CStr(Value.ToString)) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PassCreditiRU della tabella 750_011", CStr(Value.ToString)))
        Else
          ' Written after the test has passed.
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.PassCreditiRUColumn), Value, Me.dt750_011.PassCreditiRUColumn.ColumnName)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Checked Int16 property with the list "0|1".
    ''' </summary>
    Public Property PassQuadroRM() As Int16
      Get
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.PassQuadroRMColumn), Me.dt750_011.PassQuadroRMColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' Value 1 is found and written, and value 3 is refused.
        If Not "0|1".Contains(CStr(Value.ToString)) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PassQuadroRM della tabella 750_011", CStr(Value.ToString)))
        Else
          ' Reached when the text was found.
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.PassQuadroRMColumn), Value, Me.dt750_011.PassQuadroRMColumn.ColumnName)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Checked Int16 property with the list "0|1".
    ''' </summary>
    Public Property CreaFro740() As Int16
      Get
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.CreaFro740Column), Me.dt750_011.CreaFro740Column.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' Value 0 passes, and value 10 gives "10", which is not in "0|1", so it is refused.
        If Not "0|1".Contains(CStr(Value.ToString)) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CreaFro740 della tabella 750_011", CStr(Value.ToString)))
        Else
          ' Written after the test has passed.
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.CreaFro740Column), Value, Me.dt750_011.CreaFro740Column.ColumnName)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Long property. Reads fix the flag at False, and writes pass the value as given.
    ''' </summary>
    Public Property Reddito() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedditoColumn), Me.dt750_011.RedditoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedditoColumn), Value, Me.dt750_011.RedditoColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards bolNegative.
    ''' </summary>
    Public ReadOnly Property Reddito(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedditoColumn), Me.dt750_011.RedditoColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Same Long pattern. ReddIrpef_Ires is a separate property.
    ''' </summary>
    Public Property ReddIrpef() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddIrpefColumn), Me.dt750_011.ReddIrpefColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.ReddIrpefColumn), Value, Me.dt750_011.ReddIrpefColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property ReddIrpef(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddIrpefColumn), Me.dt750_011.ReddIrpefColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Same Long pattern, with no check on write.
    ''' </summary>
    Public Property Riserve() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RiserveColumn), Me.dt750_011.RiserveColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RiserveColumn), Value, Me.dt750_011.RiserveColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property Riserve(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RiserveColumn), Me.dt750_011.RiserveColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Same Long pattern.
    ''' </summary>
    Public Property RedMin() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedMinColumn), Me.dt750_011.RedMinColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedMinColumn), Value, Me.dt750_011.RedMinColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property RedMin(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedMinColumn), Me.dt750_011.RedMinColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Long property. Writing it leaves N14DiPeriodo_Ires untouched.
    ''' </summary>
    Public Property N14DiPeriodo() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14DiPeriodoColumn), Me.dt750_011.N14DiPeriodoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.N14DiPeriodoColumn), Value, Me.dt750_011.N14DiPeriodoColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property N14DiPeriodo(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14DiPeriodoColumn), Me.dt750_011.N14DiPeriodoColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Long property, separate from N14Piena_Ires.
    ''' </summary>
    Public Property N14Piena() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14PienaColumn), Me.dt750_011.N14PienaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.N14PienaColumn), Value, Me.dt750_011.N14PienaColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property N14Piena(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14PienaColumn), Me.dt750_011.N14PienaColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Long property, separate from N14LavAut_Ires and from LavAut.
    ''' </summary>
    Public Property N14LavAut() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14LavAutColumn), Me.dt750_011.N14LavAutColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.N14LavAutColumn), Value, Me.dt750_011.N14LavAutColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property N14LavAut(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14LavAutColumn), Me.dt750_011.N14LavAutColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Same Long pattern.
    ''' </summary>
    Public Property RitAcc() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RitAccColumn), Me.dt750_011.RitAccColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RitAccColumn), Value, Me.dt750_011.RitAccColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property RitAcc(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RitAccColumn), Me.dt750_011.RitAccColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Same Long pattern.
    ''' </summary>
    Public Property AltriCred() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.AltriCredColumn), Me.dt750_011.AltriCredColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.AltriCredColumn), Value, Me.dt750_011.AltriCredColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property AltriCred(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.AltriCredColumn), Me.dt750_011.AltriCredColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Long property. No sum of other columns is computed here, so the value is whatever is
    ''' written.
    ''' </summary>
    Public Property CreImp_Tot() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.CreImp_TotColumn), Me.dt750_011.CreImp_TotColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.CreImp_TotColumn), Value, Me.dt750_011.CreImp_TotColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property CreImp_Tot(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.CreImp_TotColumn), Me.dt750_011.CreImp_TotColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Long property. CalcTassSep is set on its own.
    ''' </summary>
    Public Property TassSep() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.TassSepColumn), Me.dt750_011.TassSepColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.TassSepColumn), Value, Me.dt750_011.TassSepColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property TassSep(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.TassSepColumn), Me.dt750_011.TassSepColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Long property, separate from TassSep.
    ''' </summary>
    Public Property TassSepAcc() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.TassSepAccColumn), Me.dt750_011.TassSepAccColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.TassSepAccColumn), Value, Me.dt750_011.TassSepAccColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property TassSepAcc(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.TassSepAccColumn), Me.dt750_011.TassSepAccColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Same Long pattern.
    ''' </summary>
    Public Property RedEstero() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedEsteroColumn), Me.dt750_011.RedEsteroColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedEsteroColumn), Value, Me.dt750_011.RedEsteroColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property RedEstero(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedEsteroColumn), Me.dt750_011.RedEsteroColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Same Long pattern.
    ''' </summary>
    Public Property ImpoEstero() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpoEsteroColumn), Me.dt750_011.ImpoEsteroColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.ImpoEsteroColumn), Value, Me.dt750_011.ImpoEsteroColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards the flag.
    ''' </summary>
    Public ReadOnly Property ImpoEstero(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpoEsteroColumn), Me.dt750_011.ImpoEsteroColumn.ColumnName, bolNegative)
      End Get
    End Property
  End Class

End Class

Partial Public Class ds750_011
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_011Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property N16Enasarco() As Long
            Get
                ' The column object picks the cell, and bridator ColumnName is passed as a separate
                ' string, so both always come from the same table column. Renaming the column in
                ' the table needs no change here. The cell is fetched from the row on each read
                ' and nothing is cached, so edits made since the last read are seen at once.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N16EnasarcoColumn), dt750_011.N16EnasarcoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' SetField is called without a type argument, so the compiler chooses the overload
                ' or infers the type from the Long value.
                MyBase.SetField(MyBase.Item(dt750_011.N16EnasarcoColumn), value, dt750_011.N16EnasarcoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that passes bolNegative through to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property N16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N16EnasarcoColumn), dt750_011.N16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair as N16Enasarco. The setter applies no check.
        ''' </summary>
        Public Property N16c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N16c1Column), dt750_011.N16c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N16c1Column), value, dt750_011.N16c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N16c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N16c1Column), dt750_011.N16c1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each accessor names bridator column twice, once for the cell and once for ColumnName. When
        ''' copying a pair for another box, change both references together, or the name passed on
        ''' will not match the cell that is read or written.
        ''' </summary>
        Public Property N17c2() As Long
            Get
                ' The getter fixes the flag at False.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c2Column), dt750_011.N17c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes the Long as received.
                MyBase.SetField(MyBase.Item(dt750_011.N17c2Column), value, dt750_011.N17c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c2Column), dt750_011.N17c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c3Column), dt750_011.N17c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c3Column), value, dt750_011.N17c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c3Column), dt750_011.N17c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Long property for the column added right after N17c3 in InitClass.
        ''' </summary>
        Public Property N17c37() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c37Column), dt750_011.N17c37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c37Column), value, dt750_011.N17c37Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c37(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c37Column), dt750_011.N17c37Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c4Column), dt750_011.N17c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c4Column), value, dt750_011.N17c4Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c4Column), dt750_011.N17c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c5Column), dt750_011.N17c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c5Column), value, dt750_011.N17c5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c5Column), dt750_011.N17c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c6Column), dt750_011.N17c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c6Column), value, dt750_011.N17c6Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c6Column), dt750_011.N17c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c7Column), dt750_011.N17c7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c7Column), value, dt750_011.N17c7Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c7Column), dt750_011.N17c7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c8() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c8Column), dt750_011.N17c8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c8Column), value, dt750_011.N17c8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c8(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c8Column), dt750_011.N17c8Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Long property for the column added right after N17c8 in InitClass.
        ''' </summary>
        Public Property N17c38() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c38Column), dt750_011.N17c38Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c38Column), value, dt750_011.N17c38Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c38(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c38Column), dt750_011.N17c38Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c10() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c10Column), dt750_011.N17c10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c10Column), value, dt750_011.N17c10Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c10(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c10Column), dt750_011.N17c10Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c11() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c11Column), dt750_011.N17c11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c11Column), value, dt750_011.N17c11Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c11Column), dt750_011.N17c11Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c12Column), dt750_011.N17c12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c12Column), value, dt750_011.N17c12Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c12Column), dt750_011.N17c12Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c13() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c13Column), dt750_011.N17c13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c13Column), value, dt750_011.N17c13Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c13Column), dt750_011.N17c13Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c14() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c14Column), dt750_011.N17c14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c14Column), value, dt750_011.N17c14Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c14Column), dt750_011.N17c14Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c15() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c15Column), dt750_011.N17c15Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c15Column), value, dt750_011.N17c15Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c15(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c15Column), dt750_011.N17c15Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c16() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c16Column), dt750_011.N17c16Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c16Column), value, dt750_011.N17c16Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c16(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c16Column), dt750_011.N17c16Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c17() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c17Column), dt750_011.N17c17Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c17Column), value, dt750_011.N17c17Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c17(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c17Column), dt750_011.N17c17Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c18() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c18Column), dt750_011.N17c18Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c18Column), value, dt750_011.N17c18Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c18(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c18Column), dt750_011.N17c18Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c19() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c19Column), dt750_011.N17c19Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c19Column), value, dt750_011.N17c19Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c19(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c19Column), dt750_011.N17c19Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c20() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c20Column), dt750_011.N17c20Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c20Column), value, dt750_011.N17c20Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c20(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c20Column), dt750_011.N17c20Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c21() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c21Column), dt750_011.N17c21Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c21Column), value, dt750_011.N17c21Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c21(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c21Column), dt750_011.N17c21Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Read-write property for N17c29, whose column InitClass adds before N17c22. The getter
        ''' passes False like the others.
        ''' </summary>
        Public Property N17c29() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c29Column), dt750_011.N17c29Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c29Column), value, dt750_011.N17c29Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_011
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_011Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Read-only form that passes the caller's Boolean to GetFieldlong unchanged.
        ''' </summary>
        Public ReadOnly Property N17ErogCalamStraord(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogCalamStraordColumn), dt750_011.N17ErogCalamStraordColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Long property. The getter fixes the flag at False, and the setter writes the value as
        ''' given.
        ''' </summary>
        Public Property N17AltriOneri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17AltriOneriColumn), dt750_011.N17AltriOneriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17AltriOneriColumn), Value, dt750_011.N17AltriOneriColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17AltriOneriColumn), dt750_011.N17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' A new amount should repeat this pattern and use bridator own Column property in all five
        ''' places. If a copied neighbour keeps one old reference, it reads or writes the wrong cell
        ''' with no compile error.
        ''' </summary>
        Public Property N17Verde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17VerdeColumn), dt750_011.N17VerdeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17VerdeColumn), Value, dt750_011.N17VerdeColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17VerdeColumn), dt750_011.N17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Long property, separate from N17Verde, so writing one leaves the other as it was.
        ''' </summary>
        Public Property N17VerdeCond() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17VerdeCondColumn), dt750_011.N17VerdeCondColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17VerdeCondColumn), Value, dt750_011.N17VerdeCondColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17VerdeCondColumn), dt750_011.N17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17ErogONLUS() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogONLUSColumn), dt750_011.N17ErogONLUSColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17ErogONLUSColumn), Value, dt750_011.N17ErogONLUSColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogONLUSColumn), dt750_011.N17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17ErogOV() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogOVColumn), dt750_011.N17ErogOVColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17ErogOVColumn), Value, dt750_011.N17ErogOVColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogOVColumn), dt750_011.N17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property QuoRit() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.QuoRitColumn), dt750_011.QuoRitColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.QuoRitColumn), Value, dt750_011.QuoRitColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property QuoRit(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.QuoRitColumn), dt750_011.QuoRitColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Separate from Reddito, so writing one leaves the other untouched.
        ''' </summary>
        Public Property Reddito_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.Reddito_IresColumn), dt750_011.Reddito_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.Reddito_IresColumn), Value, dt750_011.Reddito_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property Reddito_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.Reddito_IresColumn), dt750_011.Reddito_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Separate from ReddIrpef.
        ''' </summary>
        Public Property ReddIrpef_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpef_IresColumn), dt750_011.ReddIrpef_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddIrpef_IresColumn), Value, dt750_011.ReddIrpef_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property ReddIrpef_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpef_IresColumn), dt750_011.ReddIrpef_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair. ReddPerdOrd_Ill is a separate property.
        ''' </summary>
        Public Property ReddPerdOrd() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdOrdColumn), dt750_011.ReddPerdOrdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddPerdOrdColumn), Value, dt750_011.ReddPerdOrdColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property ReddPerdOrd(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdOrdColumn), dt750_011.ReddPerdOrdColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property ReddPerdOrd_Ill() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdOrd_IllColumn), dt750_011.ReddPerdOrd_IllColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddPerdOrd_IllColumn), Value, dt750_011.ReddPerdOrd_IllColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property ReddPerdOrd_Ill(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdOrd_IllColumn), dt750_011.ReddPerdOrd_IllColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair. ReddPerdSemp_Ill is a separate property.
        ''' </summary>
        Public Property ReddPerdSempl() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdSemplColumn), dt750_011.ReddPerdSemplColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddPerdSemplColumn), Value, dt750_011.ReddPerdSemplColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property ReddPerdSempl(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdSemplColumn), dt750_011.ReddPerdSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Property spelled Semp_Ill, matching its column name, not Sempl_Ill.
        ''' </summary>
        Public Property ReddPerdSemp_Ill() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdSemp_IllColumn), dt750_011.ReddPerdSemp_IllColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddPerdSemp_IllColumn), Value, dt750_011.ReddPerdSemp_IllColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property ReddPerdSemp_Ill(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdSemp_IllColumn), dt750_011.ReddPerdSemp_IllColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property ReddMinRidTOT() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddMinRidTOTColumn), dt750_011.ReddMinRidTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddMinRidTOTColumn), Value, dt750_011.ReddMinRidTOTColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property ReddMinRidTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddMinRidTOTColumn), dt750_011.ReddMinRidTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Separate from the N21 column.
        ''' </summary>
        Public Property N21_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N21_IresColumn), dt750_011.N21_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N21_IresColumn), Value, dt750_011.N21_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N21_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N21_IresColumn), dt750_011.N21_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Separate from TotUtil.
        ''' </summary>
        Public Property TotUtil_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.TotUtil_IresColumn), dt750_011.TotUtil_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.TotUtil_IresColumn), Value, dt750_011.TotUtil_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property TotUtil_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.TotUtil_IresColumn), dt750_011.TotUtil_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair. ReddIrpefNoImpr_Ire is separate.
        ''' </summary>
        Public Property ReddIrpefNoImpr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpefNoImprColumn), dt750_011.ReddIrpefNoImprColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddIrpefNoImprColumn), Value, dt750_011.ReddIrpefNoImprColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property ReddIrpefNoImpr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpefNoImprColumn), dt750_011.ReddIrpefNoImprColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The name ends in _Ire, matching its column name exactly.
        ''' </summary>
        Public Property ReddIrpefNoImpr_Ire() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpefNoImpr_IreColumn), dt750_011.ReddIrpefNoImpr_IreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddIrpefNoImpr_IreColumn), Value, dt750_011.ReddIrpefNoImpr_IreColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property ReddIrpefNoImpr_Ire(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpefNoImpr_IreColumn), dt750_011.ReddIrpefNoImpr_IreColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N22c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N22c1Column), dt750_011.N22c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N22c1Column), Value, dt750_011.N22c1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N22c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N22c1Column), dt750_011.N22c1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N22c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N22c2Column), dt750_011.N22c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N22c2Column), Value, dt750_011.N22c2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N22c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N22c2Column), dt750_011.N22c2Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Separate from N14DiPeriodo.
        ''' </summary>
        Public Property N14DiPeriodo_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14DiPeriodo_IresColumn), dt750_011.N14DiPeriodo_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N14DiPeriodo_IresColumn), Value, dt750_011.N14DiPeriodo_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N14DiPeriodo_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14DiPeriodo_IresColumn), dt750_011.N14DiPeriodo_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Separate from N14Piena.
        ''' </summary>
        Public Property N14Piena_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14Piena_IresColumn), dt750_011.N14Piena_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N14Piena_IresColumn), Value, dt750_011.N14Piena_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N14Piena_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14Piena_IresColumn), dt750_011.N14Piena_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Separate from N14LavAut. The setter writes the value as given.
        ''' </summary>
        Public Property N14LavAut_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14LavAut_IresColumn), dt750_011.N14LavAut_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N14LavAut_IresColumn), Value, dt750_011.N14LavAut_IresColumn.ColumnName)
            End Set
        End Property
    End Class
End Class

Partial Public Class ds750_011
    Inherits DataSetBase
    Partial Public Class _750_011Row
        Inherits DataRowBase
        ''' <summary>
        ''' The unqualified GetFieldlong resolves to the inherited helper unless this class declares
        ''' a member of that name.
        ''' </summary>
        Public ReadOnly Property N14LavAut_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N14LavAut_IresColumn), dt750_011.N14LavAut_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Long property in the shorter style, with the same read and write steps.
        ''' </summary>
        Public Property N23() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N23Column), dt750_011.N23Column.ColumnName, False)
            End Get
            Set(value As Long)
                ' The parameter has no ByVal, which Visual Basic treats as ByVal by default.
                SetField(Me(dt750_011.N23Column), value, dt750_011.N23Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N23(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N23Column), dt750_011.N23Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N24() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N24Column), dt750_011.N24Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N24Column), value, dt750_011.N24Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N24(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N24Column), dt750_011.N24Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N25() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N25Column), dt750_011.N25Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N25Column), value, dt750_011.N25Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N25(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N25Column), dt750_011.N25Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Separate from N26DiCui60.
        ''' </summary>
        Public Property N26DiCui30() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N26DiCui30Column), dt750_011.N26DiCui30Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N26DiCui30Column), value, dt750_011.N26DiCui30Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N26DiCui30(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N26DiCui30Column), dt750_011.N26DiCui30Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Separate from N26DiCui30.
        ''' </summary>
        Public Property N26DiCui60() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N26DiCui60Column), dt750_011.N26DiCui60Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N26DiCui60Column), value, dt750_011.N26DiCui60Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N26DiCui60(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N26DiCui60Column), dt750_011.N26DiCui60Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Short property without a list check. Unlike the Long properties, it has no Boolean
        ''' overload.
        ''' </summary>
        Public Property CalcRappAgenzia() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRappAgenziaColumn), dt750_011.CalcRappAgenziaColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRappAgenziaColumn), value, dt750_011.CalcRappAgenziaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short property without a list check.
        ''' </summary>
        Public Property CalcRitAgenzia() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRitAgenziaColumn), dt750_011.CalcRitAgenziaColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRitAgenziaColumn), value, dt750_011.CalcRitAgenziaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short property, separate from N16Enasarco.
        ''' </summary>
        Public Property CalcN16Enasarco() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcN16EnasarcoColumn), dt750_011.CalcN16EnasarcoColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcN16EnasarcoColumn), value, dt750_011.CalcN16EnasarcoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' One-character column with no checks.
        ''' </summary>
        Public Property SocNoAnag() As String
            Get
                Return GetFieldString(Me(dt750_011.SocNoAnagColumn), dt750_011.SocNoAnagColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.SocNoAnagColumn), value, dt750_011.SocNoAnagColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property TotOneriDeduc() As Long
            Get
                Return GetFieldlong(Me(dt750_011.TotOneriDeducColumn), dt750_011.TotOneriDeducColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.TotOneriDeducColumn), value, dt750_011.TotOneriDeducColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property TotOneriDeduc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.TotOneriDeducColumn), dt750_011.TotOneriDeducColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property TotOneriDetr() As Long
            Get
                Return GetFieldlong(Me(dt750_011.TotOneriDetrColumn), dt750_011.TotOneriDetrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.TotOneriDetrColumn), value, dt750_011.TotOneriDetrColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property TotOneriDetr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.TotOneriDetrColumn), dt750_011.TotOneriDetrColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Stato is the only column in this row whose setter validates bridator value before writing.
        ''' </summary>
        Public Property Stato() As String
            Get
                Return GetFieldString(Me(dt750_011.StatoColumn), dt750_011.StatoColumn.ColumnName)
            End Get
            Set(value As String)
                ' The test is written the other way round from the other checked setters, with the
                ' write in the Then branch. "11" and " 1" are found and written, while "17" and "
                ' 5" are not found and bring up the message. A value of Nothing throws at
                ' ToString.
                If "  | 1| 2| 3| 4|11|12|13|14|15|16".Contains(value.ToString) Then
                    SetField(Me(dt750_011.StatoColumn), value, dt750_011.StatoColumn.ColumnName)
                Else
                    ' The cell keeps its old value when this message is shown.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Stato della tabella 750_011", value.ToString))
                End If

            End Set
        End Property
        ''' <summary>
        ''' Eight-character column with no checks.
        ''' </summary>
        Public Property IniPer() As String
            Get
                Return GetFieldString(Me(dt750_011.IniPerColumn), dt750_011.IniPerColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.IniPerColumn), value, dt750_011.IniPerColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Eight-character column with no checks.
        ''' </summary>
        Public Property FinPer() As String
            Get
                Return GetFieldString(Me(dt750_011.FinPerColumn), dt750_011.FinPerColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.FinPerColumn), value, dt750_011.FinPerColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short property without a list check.
        ''' </summary>
        Public Property CalcRedFabb() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRedFabbColumn), dt750_011.CalcRedFabbColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRedFabbColumn), value, dt750_011.CalcRedFabbColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short property, separate from RedDom.
        ''' </summary>
        Public Property CalcRedDom() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRedDomColumn), dt750_011.CalcRedDomColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRedDomColumn), value, dt750_011.CalcRedDomColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short property, separate from RedAgr.
        ''' </summary>
        Public Property CalcRedAgr() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRedAgrColumn), dt750_011.CalcRedAgrColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRedAgrColumn), value, dt750_011.CalcRedAgrColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Up to fifty characters, with no format check in this setter.
        ''' </summary>
        Public Property EMail() As String
            Get
                Return GetFieldString(Me(dt750_011.EMailColumn), dt750_011.EMailColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.EMailColumn), value, dt750_011.EMailColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' One-character column with no checks.
        ''' </summary>
        Public Property NonInviareMail() As String
            Get
                Return GetFieldString(Me(dt750_011.NonInviareMailColumn), dt750_011.NonInviareMailColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.NonInviareMailColumn), value, dt750_011.NonInviareMailColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' One-character column with no checks.
        ''' </summary>
        Public Property MailInviataProsp() As String
            Get
                Return GetFieldString(Me(dt750_011.MailInviataProspColumn), dt750_011.MailInviataProspColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.MailInviataProspColumn), value, dt750_011.MailInviataProspColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' One-character column with no checks.
        ''' </summary>
        Public Property LasProspRipUt() As String
            Get
                Return GetFieldString(Me(dt750_011.LasProspRipUtColumn), dt750_011.LasProspRipUtColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.LasProspRipUtColumn), value, dt750_011.LasProspRipUtColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Long property, separate from N14LavAut.
        ''' </summary>
        Public Property LavAut() As Long
            Get
                Return GetFieldlong(Me(dt750_011.LavAutColumn), dt750_011.LavAutColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.LavAutColumn), value, dt750_011.LavAutColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.LavAutColumn), dt750_011.LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair. N17ErogCalamStraord is separate.
        ''' </summary>
        Public Property N17ErogCalam() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N17ErogCalamColumn), dt750_011.N17ErogCalamColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N17ErogCalamColumn), value, dt750_011.N17ErogCalamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N17ErogCalamColumn), dt750_011.N17ErogCalamColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same Long pair.
        ''' </summary>
        Public Property N17c28() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N17c28Column), dt750_011.N17c28Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N17c28Column), value, dt750_011.N17c28Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c28(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N17c28Column), dt750_011.N17c28Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Bis variants are independent columns from their base flags, and each is set on bridator
        ''' own.
        ''' </summary>
        Public Property CalcTerDom() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcTerDomColumn), dt750_011.CalcTerDomColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcTerDomColumn), value, dt750_011.CalcTerDomColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short property without a list check.
        ''' </summary>
        Public Property CalcTerDomBis() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcTerDomBisColumn), dt750_011.CalcTerDomBisColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcTerDomBisColumn), value, dt750_011.CalcTerDomBisColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short property without a list check.
        ''' </summary>
        Public Property CalcTerAgr() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcTerAgrColumn), dt750_011.CalcTerAgrColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcTerAgrColumn), value, dt750_011.CalcTerAgrColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short property without a list check.
        ''' </summary>
        Public Property CalcTerAgrBis() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcTerAgrBisColumn), dt750_011.CalcTerAgrBisColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcTerAgrBisColumn), value, dt750_011.CalcTerAgrBisColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short property without a list check.
        ''' </summary>
        Public Property CalcN6ReddPerd() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcN6ReddPerdColumn), dt750_011.CalcN6ReddPerdColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcN6ReddPerdColumn), value, dt750_011.CalcN6ReddPerdColumn.ColumnName)
            End Set
        End Property
    End Class
End Class

Partial Public Class ds750_011
    Inherits DataSetBase

    Partial Public Class _750_011Row
        Inherits DataRowBase

#Region " Proprieta' "

        ''' <summary>
        ''' Proprieta' CalcN6ReddPerdBis
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property CalcN6ReddPerdBis() As Short
            Get
                ' MyBase.Item calls the base class indexer directly, skipping any Item declared in
                ' this class.
                Return GetFieldShort(MyBase.Item(Me.dt750_011.CalcN6ReddPerdBisColumn), Me.dt750_011.CalcN6ReddPerdBisColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Writes the Short as received.
                SetField(MyBase.Item(Me.dt750_011.CalcN6ReddPerdBisColumn), value, Me.dt750_011.CalcN6ReddPerdBisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' Stampa
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        Public Property Stampa() As Short
            Get
                ' The getter has no check.
                Return GetFieldShort(MyBase.Item(Me.dt750_011.StampaColumn), Me.dt750_011.StampaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Comparing Contains with False gives the same test as Not Contains: 0 and 1 are
                ' written, and 2 is refused.
                If "0|1".Contains(value.ToString) = False Then
                    ' On refusal the message is shown and the cell is left unchanged.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Stampa della tabella 750_011", value.ToString))
                Else
                    ' Written after the test has passed.
                    SetField(MyBase.Item(Me.dt750_011.StampaColumn), value, Me.dt750_011.StampaColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' DedAceTraspCons
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>DedAceTraspCons</b> - Vista <b>DedAceTraspCons<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>DedAceTraspCons</b> - Vista <b>DedAceTraspCons<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property DedAceTraspCons() As Long
            Get
                ' This getter calls GetFieldlong with only the cell and the name, whereas earlier
                ' Long getters pass False as a third argument. The base class decides which
                ' overload or default applies.
                Return GetFieldlong(MyBase.Item(Me.dt750_011.DedAceTraspConsColumn), Me.dt750_011.DedAceTraspConsColumn.ColumnName)
            End Get
            Set(ByVal value As Long)
                ' Writes the Long as received.
                SetField(MyBase.Item(Me.dt750_011.DedAceTraspConsColumn), value, Me.dt750_011.DedAceTraspConsColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property DedAceTraspCons(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.DedAceTraspConsColumn), Me.dt750_011.DedAceTraspConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' S411
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>S411</b> - Vista <b>S411<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>S411</b> - Vista <b>S411<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property S411() As Long
            Get
                ' GetFieldlong is called with two arguments, as in DedAceTraspCons.
                Return GetFieldlong(MyBase.Item(Me.dt750_011.S411Column), Me.dt750_011.S411Column.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.S411Column), value, Me.dt750_011.S411Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property S411(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.S411Column), Me.dt750_011.S411Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' TotReddZES
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>TotReddZES</b> - Vista <b>TotReddZES<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>TotReddZES</b> - Vista <b>TotReddZES<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property TotReddZES() As Long
            Get
                ' Two-argument GetFieldlong call, like S411.
                Return GetFieldlong(MyBase.Item(Me.dt750_011.TotReddZESColumn), Me.dt750_011.TotReddZESColumn.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.TotReddZESColumn), value, Me.dt750_011.TotReddZESColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property TotReddZES(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.TotReddZESColumn), Me.dt750_011.TotReddZESColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' CalcTassSep
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property CalcTassSep() As Short
            Get
                ' Short property without a list check.
                Return GetFieldShort(MyBase.Item(Me.dt750_011.CalcTassSepColumn), Me.dt750_011.CalcTassSepColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(MyBase.Item(Me.dt750_011.CalcTassSepColumn), value, Me.dt750_011.CalcTassSepColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' CalcTassSepAcc
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property CalcTassSepAcc() As Short
            Get
                ' Short property, separate from CalcTassSep.
                Return GetFieldShort(MyBase.Item(Me.dt750_011.CalcTassSepAccColumn), Me.dt750_011.CalcTassSepAccColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(MyBase.Item(Me.dt750_011.CalcTassSepAccColumn), value, Me.dt750_011.CalcTassSepAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' DatVarCes
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property DatVarCes() As String
            Get
                ' Eight-character column with no checks.
                Return GetFieldString(MyBase.Item(Me.dt750_011.DatVarCesColumn), Me.dt750_011.DatVarCesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dt750_011.DatVarCesColumn), value, Me.dt750_011.DatVarCesColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' AttrManQuoSocio
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property AttrManQuoSocio() As String
            Get
                ' One-character column with no checks.
                Return GetFieldString(MyBase.Item(Me.dt750_011.AttrManQuoSocioColumn), Me.dt750_011.AttrManQuoSocioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dt750_011.AttrManQuoSocioColumn), value, Me.dt750_011.AttrManQuoSocioColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' N17c40
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>N17c40</b> - Vista <b>N17c40<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>N17c40</b> - Vista <b>N17c40<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property N17c40() As Long
            Get
                ' Two-argument GetFieldlong call.
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c40Column), Me.dt750_011.N17c40Column.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.N17c40Column), value, Me.dt750_011.N17c40Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c40(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c40Column), Me.dt750_011.N17c40Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' N17c41
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>N17c41</b> - Vista <b>N17c41<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>N17c41</b> - Vista <b>N17c41<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property N17c41() As Long
            Get
                ' Two-argument GetFieldlong call.
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c41Column), Me.dt750_011.N17c41Column.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.N17c41Column), value, Me.dt750_011.N17c41Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c41(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c41Column), Me.dt750_011.N17c41Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' N17c42
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>N17c42</b> - Vista <b>N17c42<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>N17c42</b> - Vista <b>N17c42<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property N17c42() As Long
            Get
                ' Two-argument GetFieldlong call.
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c42Column), Me.dt750_011.N17c42Column.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.N17c42Column), value, Me.dt750_011.N17c42Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards the flag.
        ''' </summary>
        Public ReadOnly Property N17c42(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c42Column), Me.dt750_011.N17c42Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' Sys_NumArc
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property Sys_NumArc() As String
            Get
                ' Sys_NumArc is one of the four key columns.
                Return GetFieldString(MyBase.Item(Me.dt750_011.Sys_NumArcColumn), Me.dt750_011.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' While the row is inside BeginEdit, ADO.NET defers the uniqueness check on this
                ' key column until EndEdit. Outside an edit, the check runs on assignment.
                SetField(MyBase.Item(Me.dt750_011.Sys_NumArcColumn), value, Me.dt750_011.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' Sys_Identity
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property Sys_Identity() As Integer
            Get
                ' This column is read through the Integer helper, so bridator values must fit in Int32.
                Return GetFieldInt(MyBase.Item(Me.dt750_011.Sys_IdentityColumn), Me.dt750_011.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                ' The column is not ReadOnly, so this write replaces the counter value the row
                ' received.
                SetField(MyBase.Item(Me.dt750_011.Sys_IdentityColumn), value, Me.dt750_011.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' Sys_NumDic
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property Sys_NumDic() As Integer
            Get
                ' This column is read through the Integer helper, so bridator values must fit in Int32.
                Return GetFieldInt(MyBase.Item(Me.dt750_011.Sys_NumDicColumn), Me.dt750_011.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                ' Sys_NumDic does not allow null, so code uses this setter to give a new row the
                ' value it needs before Rows.Add.
                SetField(MyBase.Item(Me.dt750_011.Sys_NumDicColumn), value, Me.dt750_011.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class
