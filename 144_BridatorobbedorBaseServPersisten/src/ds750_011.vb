Partial Public Class ds750_011
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_011DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the full column set and the key constraint. It must run once per table instance:
        ''' a second call would add a second "FLAG" column and fail with a DuplicateNameException.
        ''' Column ordinals follow the order of the Add calls, so inserting a column anywhere but
        ''' the end shifts every later ordinal for code that reads columns by index.
        ''' </summary>
        Private Sub InitClass()

            ' No column sets DefaultValue or an expression, so a new row holds DBNull in every
            ' column until it is assigned, never an empty string or zero. Readers must test for
            ' DBNull before converting. Assigning a string longer than MaxLength throws an
            ' ArgumentException, so here anything over one character is rejected.
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            ' This column allows six characters and OraVar four, while DatVarCar and OraVarCar
            ' allow eight and six. A value copied from one of those columns into this one must
            ' first fit the shorter length.
            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)

            dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)

            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)

            ' The "PK" entry is only an extended property. ADO.NET does not build any constraint
            ' from it. The key that is actually enforced is the unique constraint at the end of
            ' this method, and it includes this column.
            dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)

            ' Also marked "PK" and part of the enforced key, with room for three characters.
            ' Because the key is declared as primary, this column cannot hold DBNull.
            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)

            ' Calc_ and other flag-like columns are Int16, so they accept values from -32768 to
            ' 32767. A larger value fails when it is assigned to the row. The amount columns
            ' beside them are Int64.
            dcCalc_K = New System.Data.DataColumn("Calc_K", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_K)

            ' CodFis, CognNom and CodAna carry the "PK" marker but are not part of the enforced
            ' unique constraint. Two rows may therefore share the same values in these columns
            ' without any error from the table.
            dcCodFis = New System.Data.DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodFis.MaxLength = 16
            dcCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCodFis)

            dcCognNom = New System.Data.DataColumn("CognNom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCognNom.MaxLength = 40
            dcCognNom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCognNom)

            dcCodAna = New System.Data.DataColumn("CodAna", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAna.MaxLength = 12
            dcCodAna.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCodAna)

            dcDatVarCar = New System.Data.DataColumn("DatVarCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarCar.MaxLength = 8
            MyBase.Columns.Add(dcDatVarCar)

            dcOraVarCar = New System.Data.DataColumn("OraVarCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarCar.MaxLength = 6
            MyBase.Columns.Add(dcOraVarCar)

            dcDatVarAna = New System.Data.DataColumn("DatVarAna", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarAna.MaxLength = 8
            MyBase.Columns.Add(dcDatVarAna)

            dcOraVarAna = New System.Data.DataColumn("OraVarAna", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarAna.MaxLength = 6
            MyBase.Columns.Add(dcOraVarAna)

            dcSesso = New System.Data.DataColumn("Sesso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSesso.MaxLength = 1
            MyBase.Columns.Add(dcSesso)

            dcCodComNas = New System.Data.DataColumn("CodComNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodComNas.MaxLength = 4
            MyBase.Columns.Add(dcCodComNas)

            dcComNas = New System.Data.DataColumn("ComNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComNas.MaxLength = 24
            MyBase.Columns.Add(dcComNas)

            dcProNas = New System.Data.DataColumn("ProNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProNas.MaxLength = 2
            MyBase.Columns.Add(dcProNas)

            ' Dates such as DatNas are stored as eight-character strings, not DateTime. The table
            ' performs no date validation, and sorting or filtering on them compares text.
            dcDatNas = New System.Data.DataColumn("DatNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatNas.MaxLength = 8
            MyBase.Columns.Add(dcDatNas)

            dcOccPrev = New System.Data.DataColumn("OccPrev", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOccPrev)

            ' Part is the only Decimal column. It keeps a fractional ownership share exactly,
            ' while every amount column is Int64 and holds whole numbers only.
            dcPart = New System.Data.DataColumn("Part", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPart)

            dcCalcMesi = New System.Data.DataColumn("CalcMesi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcMesi)

            dcMesi = New System.Data.DataColumn("Mesi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMesi)

            dcQualifica = New System.Data.DataColumn("Qualifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcQualifica.MaxLength = 1
            MyBase.Columns.Add(dcQualifica)

            dcBarCreImp = New System.Data.DataColumn("BarCreImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcBarCreImp.MaxLength = 1
            MyBase.Columns.Add(dcBarCreImp)

            dcCodComRes = New System.Data.DataColumn("CodComRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodComRes.MaxLength = 4
            MyBase.Columns.Add(dcCodComRes)

            dcComRes = New System.Data.DataColumn("ComRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComRes.MaxLength = 20
            MyBase.Columns.Add(dcComRes)

            dcProRes = New System.Data.DataColumn("ProRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProRes.MaxLength = 2
            MyBase.Columns.Add(dcProRes)

            dcIndRes = New System.Data.DataColumn("IndRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIndRes.MaxLength = 24
            MyBase.Columns.Add(dcIndRes)

            ' CapRes, Telefono and the municipality codes are strings, so leading zeros survive.
            ' Moving any of them to a numeric type would drop those zeros.
            dcCapRes = New System.Data.DataColumn("CapRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCapRes.MaxLength = 5
            MyBase.Columns.Add(dcCapRes)

            dcTelefono = New System.Data.DataColumn("Telefono", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTelefono.MaxLength = 14
            MyBase.Columns.Add(dcTelefono)

            dcCodComAbPrinc = New System.Data.DataColumn("CodComAbPrinc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodComAbPrinc.MaxLength = 4
            MyBase.Columns.Add(dcCodComAbPrinc)

            dcComAbPrinc = New System.Data.DataColumn("ComAbPrinc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComAbPrinc.MaxLength = 20
            MyBase.Columns.Add(dcComAbPrinc)

            ' Amount columns are Int64 from here onward. A value with a fractional part, or one
            ' outside the Int64 range, cannot be stored without conversion by the caller.
            dcCapSocAcc = New System.Data.DataColumn("CapSocAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCapSocAcc)

            dcAttQuoRA = New System.Data.DataColumn("AttQuoRA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAttQuoRA.MaxLength = 1
            MyBase.Columns.Add(dcAttQuoRA)

            dcRitRiatt = New System.Data.DataColumn("RitRiatt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRitRiatt)

            dcBarPart = New System.Data.DataColumn("BarPart", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcBarPart.MaxLength = 1
            MyBase.Columns.Add(dcBarPart)

            dcRedDom = New System.Data.DataColumn("RedDom", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedDom)

            dcRedFabb = New System.Data.DataColumn("RedFabb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedFabb)

            dcCalcMaggRedd = New System.Data.DataColumn("CalcMaggRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcMaggRedd)

            dcMaggRedFabb = New System.Data.DataColumn("MaggRedFabb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggRedFabb)

            dcRedAgr = New System.Data.DataColumn("RedAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedAgr)

            dcRedImmEst = New System.Data.DataColumn("RedImmEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedImmEst)

            dcSocNoIAP = New System.Data.DataColumn("SocNoIAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSocNoIAP.MaxLength = 1
            MyBase.Columns.Add(dcSocNoIAP)

            dcSoggContr = New System.Data.DataColumn("SoggContr", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSoggContr)

            dcPassQuadroRP = New System.Data.DataColumn("PassQuadroRP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPassQuadroRP)

            dcPassCreditiRU = New System.Data.DataColumn("PassCreditiRU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPassCreditiRU)

            dcPassQuadroRM = New System.Data.DataColumn("PassQuadroRM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPassQuadroRM)

            dcCreaFro740 = New System.Data.DataColumn("CreaFro740", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreaFro740)

            dcReddito = New System.Data.DataColumn("Reddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddito)

            dcReddIrpef = New System.Data.DataColumn("ReddIrpef", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddIrpef)

            dcRiserve = New System.Data.DataColumn("Riserve", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRiserve)

            dcRedMin = New System.Data.DataColumn("RedMin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedMin)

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

            dcTotUtil = New System.Data.DataColumn("TotUtil", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotUtil)

            dcTerDom = New System.Data.DataColumn("TerDom", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTerDom)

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

            dcN16Somme = New System.Data.DataColumn("N16Somme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Somme)

            dcN16Contr = New System.Data.DataColumn("N16Contr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Contr)

            dcN16Inden = New System.Data.DataColumn("N16Inden", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Inden)

            dcN16Enasarco = New System.Data.DataColumn("N16Enasarco", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Enasarco)

            dcN16c1 = New System.Data.DataColumn("N16c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16c1)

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

            ' Ordinals follow the order of the Add calls, not the numbering in the names: N17c22
            ' to N17c26 come after N17c36, and N17c28, N17c40, N17c41 and N17c42 appear further
            ' down.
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

            dcReddIrpefNoImpr_Ire = New System.Data.DataColumn("ReddIrpefNoImpr_Ire", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddIrpefNoImpr_Ire)

            dcN22c1 = New System.Data.DataColumn("N22c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN22c1)

            dcN22c2 = New System.Data.DataColumn("N22c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN22c2)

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

            dcN26DiCui30 = New System.Data.DataColumn("N26DiCui30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26DiCui30)

            dcN26DiCui60 = New System.Data.DataColumn("N26DiCui60", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26DiCui60)

            dcCalcRappAgenzia = New System.Data.DataColumn("CalcRappAgenzia", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRappAgenzia)

            dcCalcRitAgenzia = New System.Data.DataColumn("CalcRitAgenzia", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRitAgenzia)

            dcCalcN16Enasarco = New System.Data.DataColumn("CalcN16Enasarco", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN16Enasarco)

            dcSocNoAnag = New System.Data.DataColumn("SocNoAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSocNoAnag.MaxLength = 1
            MyBase.Columns.Add(dcSocNoAnag)

            dcTotOneriDeduc = New System.Data.DataColumn("TotOneriDeduc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotOneriDeduc)

            dcTotOneriDetr = New System.Data.DataColumn("TotOneriDetr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotOneriDetr)

            ' Stato is limited to two characters, and ProNas and ProRes are limited the same way.
            dcStato = New System.Data.DataColumn("Stato", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStato.MaxLength = 2
            MyBase.Columns.Add(dcStato)

            ' IniPer and FinPer are separate eight-character strings. The table does not check
            ' that one comes before the other.
            dcIniPer = New System.Data.DataColumn("IniPer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIniPer.MaxLength = 8
            MyBase.Columns.Add(dcIniPer)

            dcFinPer = New System.Data.DataColumn("FinPer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFinPer.MaxLength = 8
            MyBase.Columns.Add(dcFinPer)

            dcCalcRedFabb = New System.Data.DataColumn("CalcRedFabb", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRedFabb)

            dcCalcRedDom = New System.Data.DataColumn("CalcRedDom", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRedDom)

            dcCalcRedAgr = New System.Data.DataColumn("CalcRedAgr", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcRedAgr)

            ' Addresses longer than 50 characters are rejected with an ArgumentException when they
            ' are assigned.
            dcEMail = New System.Data.DataColumn("EMail", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEMail.MaxLength = 50
            MyBase.Columns.Add(dcEMail)

            dcNonInviareMail = New System.Data.DataColumn("NonInviareMail", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNonInviareMail.MaxLength = 1
            MyBase.Columns.Add(dcNonInviareMail)

            dcMailInviataProsp = New System.Data.DataColumn("MailInviataProsp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataProsp.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataProsp)

            dcLasProspRipUt = New System.Data.DataColumn("LasProspRipUt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasProspRipUt.MaxLength = 1
            MyBase.Columns.Add(dcLasProspRipUt)

            dcLavAut = New System.Data.DataColumn("LavAut", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcLavAut)

            dcN17ErogCalam = New System.Data.DataColumn("N17ErogCalam", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogCalam)

            dcN17c28 = New System.Data.DataColumn("N17c28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c28)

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

            dcStampa = New System.Data.DataColumn("Stampa", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStampa)

            dcDedAceTraspCons = New System.Data.DataColumn("DedAceTraspCons", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceTraspCons)

            dcS411 = New System.Data.DataColumn("S411", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS411)

            dcTotReddZES = New System.Data.DataColumn("TotReddZES", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotReddZES)

            dcCalcTassSep = New System.Data.DataColumn("CalcTassSep", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcTassSep)

            dcCalcTassSepAcc = New System.Data.DataColumn("CalcTassSepAcc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcTassSepAcc)

            dcDatVarCes = New System.Data.DataColumn("DatVarCes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarCes.MaxLength = 8
            MyBase.Columns.Add(dcDatVarCes)

            dcAttrManQuoSocio = New System.Data.DataColumn("AttrManQuoSocio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAttrManQuoSocio.MaxLength = 1
            MyBase.Columns.Add(dcAttrManQuoSocio)

            dcN17c40 = New System.Data.DataColumn("N17c40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c40)

            dcN17c41 = New System.Data.DataColumn("N17c41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c41)

            dcN17c42 = New System.Data.DataColumn("N17c42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c42)

            ' AllowDBNull is not set here, but this column becomes non-nullable through the
            ' primary-key constraint below, as do ChiavePadre and ChiaveCustom. A row that leaves
            ' any of them DBNull fails when it is added to the table.
            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)

            ' The table numbers new rows 1, 2, 3 and so on. This value is the only key column that
            ' differs between rows sharing the same ChiavePadre, ChiaveCustom and Sys_NumArc, so
            ' many such rows can coexist. Int32 caps the counter at 2147483647.
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)

            ' Sys_NumDic is the one non-key column that forbids DBNull. A row must receive a value
            ' here before it is added, or the Add fails.
            dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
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
