Partial Public Class ds750_015
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


#Region " TypedTableBase "

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _750_015DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the table schema: one column per field, added in a fixed order, then the
        ''' composite key. Each Columns.Add sets the column's ordinal, so ItemArray and any access
        ''' by index depend on this order. Add new columns at the end unless every positional reader
        ''' is changed too.
        ''' </summary>
        Private Sub InitClass()
            ' Every column has no expression, so bridator value is stored, never computed.
            ' MappingType.Element writes it as a child element when the table is serialised to
            ' XML. MaxLength is checked on assignment: a string longer than the limit raises
            ' ArgumentException and is not cut short.
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)

            ' DatVar and OraVar are plain strings of at most 6 and 4 characters. The table does no
            ' date or time check on them, so their format is up to whoever writes them.
            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)

            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)

            ' The four-character limit applies to every key value, so a longer parent key is
            ' rejected on assignment and never reaches the unique check.
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" extended property is only metadata stored on the column, and ADO.NET does
            ' not act on it. Key uniqueness is enforced only by the constraint added at the end of
            ' this method.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            ' This column carries the same "PK" metadata as ChiavePadre. The two columns are
            ' checked as a unit together with Sys_NumArc by the final constraint, not one by one.
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)

            dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, MappingType.Element)
            dcForzaQuadro.MaxLength = 1
            Columns.Add(dcForzaQuadro)

            dcQuadroChiuso = New DataColumn("QuadroChiuso", GetType(String), Nothing, MappingType.Element)
            dcQuadroChiuso.MaxLength = 1
            Columns.Add(dcQuadroChiuso)

            dcConOrd = New DataColumn("ConOrd", GetType(String), Nothing, MappingType.Element)
            dcConOrd.MaxLength = 1
            Columns.Add(dcConOrd)

            ' Short columns hold -32768 to 32767. A value outside that range fails on assignment
            ' and does not wrap.
            dcCalc_E = New DataColumn("Calc_E", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_E)

            dcE1DesAt = New DataColumn("E1DesAt", GetType(String), Nothing, MappingType.Element)
            dcE1DesAt.MaxLength = 46
            Columns.Add(dcE1DesAt)

            dcE1Codif = New DataColumn("E1Codif", GetType(String), Nothing, MappingType.Element)
            dcE1Codif.MaxLength = 6
            Columns.Add(dcE1Codif)

            dcE1CauseStu = New DataColumn("E1CauseStu", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcE1CauseStu)

            dcCodComAt = New DataColumn("CodComAt", GetType(String), Nothing, MappingType.Element)
            dcCodComAt.MaxLength = 4
            Columns.Add(dcCodComAt)

            dcComAt = New DataColumn("ComAt", GetType(String), Nothing, MappingType.Element)
            dcComAt.MaxLength = 28
            Columns.Add(dcComAt)

            dcProAt = New DataColumn("ProAt", GetType(String), Nothing, MappingType.Element)
            dcProAt.MaxLength = 2
            Columns.Add(dcProAt)

            dcIndAt = New DataColumn("IndAt", GetType(String), Nothing, MappingType.Element)
            dcIndAt.MaxLength = 30
            Columns.Add(dcIndAt)

            dcCapAt = New DataColumn("CapAt", GetType(String), Nothing, MappingType.Element)
            dcCapAt.MaxLength = 5
            Columns.Add(dcCapAt)

            ' Int64 columns hold whole numbers only. Any fractional part has to be dealt with
            ' before the value is stored here.
            dcQ80c1 = New DataColumn("Q80c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcQ80c1)

            dcQ80c2 = New DataColumn("Q80c2", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcQ80c2)

            dcAmmRit = New DataColumn("AmmRit", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcAmmRit)

            dcReddRic = New DataColumn("ReddRic", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcReddRic)

            dcE2 = New DataColumn("E2", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE2)

            dcE3 = New DataColumn("E3", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE3)

            dcE4 = New DataColumn("E4", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE4)

            dcE5Altro = New DataColumn("E5Altro", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE5Altro)

            dcE5DiCuiPar = New DataColumn("E5DiCuiPar", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE5DiCuiPar)

            dcE5 = New DataColumn("E5", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE5)

            dcE6 = New DataColumn("E6", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE6)

            dcE7QuoteAmm = New DataColumn("E7QuoteAmm", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7QuoteAmm)

            dcE7Magg = New DataColumn("E7Magg", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7Magg)

            dcE7Magg_29 = New DataColumn("E7Magg_29", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7Magg_29)

            dcE7c1 = New DataColumn("E7c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7c1)

            dcE7 = New DataColumn("E7", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7)

            dcE8Canoni = New DataColumn("E8Canoni", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8Canoni)

            dcE8Magg = New DataColumn("E8Magg", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8Magg)

            dcE8Magg_29 = New DataColumn("E8Magg_29", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8Magg_29)

            dcE8c1 = New DataColumn("E8c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8c1)

            dcE8 = New DataColumn("E8", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8)

            dcE9 = New DataColumn("E9", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE9)

            dcE10Altre = New DataColumn("E10Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE10Altre)

            dcE10SpeDed = New DataColumn("E10SpeDed", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE10SpeDed)

            dcE10Amm = New DataColumn("E10Amm", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE10Amm)

            ' This Short column sits among the Int64 amounts of the same group. Keep the two types
            ' apart when copying values between them, because a Short column rejects amounts above
            ' 32767.
            dcE10SpeDedFlag = New DataColumn("E10SpeDedFlag", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcE10SpeDedFlag)

            dcE10 = New DataColumn("E10", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE10)

            dcE11CoCoCo = New DataColumn("E11CoCoCo", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE11CoCoCo)

            dcE11 = New DataColumn("E11", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE11)

            dcE12DiCui = New DataColumn("E12DiCui", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE12DiCui)

            dcE12 = New DataColumn("E12", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE12)

            dcE13 = New DataColumn("E13", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE13)

            dcE14 = New DataColumn("E14", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE14)

            dcE15Altre = New DataColumn("E15Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15Altre)

            dcE15AltreCalc = New DataColumn("E15AltreCalc", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15AltreCalc)

            dcE15c1 = New DataColumn("E15c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15c1)

            dcE15c2 = New DataColumn("E15c2", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15c2)

            dcE15c3 = New DataColumn("E15c3", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15c3)

            dcE16Alb = New DataColumn("E16Alb", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE16Alb)

            dcE16 = New DataColumn("E16", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE16)

            dcE16Altre = New DataColumn("E16Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE16Altre)

            dcE16_Ded = New DataColumn("E16_Ded", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE16_Ded)

            dcE17NumIns_RO_II = New DataColumn("E17NumIns_RO_II", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17NumIns_RO_II)

            dcE17 = New DataColumn("E17", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17)

            dcE17AlbMan = New DataColumn("E17AlbMan", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17AlbMan)

            dcE17ServMan = New DataColumn("E17ServMan", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17ServMan)

            dcE17Alb = New DataColumn("E17Alb", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17Alb)

            dcE17Altre = New DataColumn("E17Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17Altre)

            dcE17Serv = New DataColumn("E17Serv", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17Serv)

            dcE17_Ded = New DataColumn("E17_Ded", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17_Ded)

            dcE18 = New DataColumn("E18", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE18)

            dcE19CostiCarb = New DataColumn("E19CostiCarb", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19CostiCarb)

            dcE19Altre = New DataColumn("E19Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19Altre)

            dcE19Flag = New DataColumn("E19Flag", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcE19Flag)

            dcE19c1 = New DataColumn("E19c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19c1)

            dcE19Flagc2 = New DataColumn("E19Flagc2", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcE19Flagc2)

            dcE19c2 = New DataColumn("E19c2", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19c2)

            dcE19c3 = New DataColumn("E19c3", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19c3)

            dcE19c4 = New DataColumn("E19c4", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19c4)

            dcE20 = New DataColumn("E20", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE20)

            dcE21 = New DataColumn("E21", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE21)

            dcE21_Ires = New DataColumn("E21_Ires", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE21_Ires)

            dcMaggVal = New DataColumn("MaggVal", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcMaggVal)

            dcRipE21 = New DataColumn("RipE21", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcRipE21)

            dcCalcMaggVal = New DataColumn("CalcMaggVal", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalcMaggVal)

            ' Each note line allows 60 characters: a 60-character note is accepted and a
            ' 61-character one raises ArgumentException. Longer text has to be split across
            ' Annota1 to Annota6 by the caller.
            dcAnnota1 = New DataColumn("Annota1", GetType(String), Nothing, MappingType.Element)
            dcAnnota1.MaxLength = 60
            Columns.Add(dcAnnota1)

            dcAnnota2 = New DataColumn("Annota2", GetType(String), Nothing, MappingType.Element)
            dcAnnota2.MaxLength = 60
            Columns.Add(dcAnnota2)

            dcAnnota3 = New DataColumn("Annota3", GetType(String), Nothing, MappingType.Element)
            dcAnnota3.MaxLength = 60
            Columns.Add(dcAnnota3)

            dcAnnota4 = New DataColumn("Annota4", GetType(String), Nothing, MappingType.Element)
            dcAnnota4.MaxLength = 60
            Columns.Add(dcAnnota4)

            dcAnnota5 = New DataColumn("Annota5", GetType(String), Nothing, MappingType.Element)
            dcAnnota5.MaxLength = 60
            Columns.Add(dcAnnota5)

            dcAnnota6 = New DataColumn("Annota6", GetType(String), Nothing, MappingType.Element)
            dcAnnota6.MaxLength = 60
            Columns.Add(dcAnnota6)

            ' The day-count columns come in pairs, one pair per suffix from 18 to 23. They are
            ' Short, which covers any count up to 32767.
            dcC_GGPeriodo_18 = New DataColumn("C_GGPeriodo_18", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_18)

            dcC_GGAnnoSol_18 = New DataColumn("C_GGAnnoSol_18", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_18)

            dcC_GGPeriodo_19 = New DataColumn("C_GGPeriodo_19", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_19)

            dcC_GGAnnoSol_19 = New DataColumn("C_GGAnnoSol_19", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_19)

            dcC_GGPeriodo_20 = New DataColumn("C_GGPeriodo_20", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_20)

            dcC_GGAnnoSol_20 = New DataColumn("C_GGAnnoSol_20", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_20)

            dcC_GGPeriodo_21 = New DataColumn("C_GGPeriodo_21", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_21)

            dcC_GGAnnoSol_21 = New DataColumn("C_GGAnnoSol_21", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_21)

            dcC_GGPeriodo_22 = New DataColumn("C_GGPeriodo_22", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_22)

            dcC_GGAnnoSol_22 = New DataColumn("C_GGAnnoSol_22", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_22)

            dcC_GGPeriodo_23 = New DataColumn("C_GGPeriodo_23", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_23)

            dcC_GGAnnoSol_23 = New DataColumn("C_GGAnnoSol_23", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_23)

            ' These are Decimal, unlike the Int64 amounts above, so they keep fractional values.
            ' There are four columns for each suffix from 18 to 23, matching the day-count pairs.
            dcC_Cos5_18 = New DataColumn("C_Cos5_18", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_18)

            dcC_Spe5_18 = New DataColumn("C_Spe5_18", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_18)

            dcC_Ded5_18 = New DataColumn("C_Ded5_18", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_18)

            dcC_Res5_18 = New DataColumn("C_Res5_18", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_18)

            dcC_Cos5_19 = New DataColumn("C_Cos5_19", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_19)

            dcC_Spe5_19 = New DataColumn("C_Spe5_19", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_19)

            dcC_Ded5_19 = New DataColumn("C_Ded5_19", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_19)

            dcC_Res5_19 = New DataColumn("C_Res5_19", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_19)

            dcC_Cos5_20 = New DataColumn("C_Cos5_20", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_20)

            dcC_Spe5_20 = New DataColumn("C_Spe5_20", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_20)

            dcC_Ded5_20 = New DataColumn("C_Ded5_20", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_20)

            dcC_Res5_20 = New DataColumn("C_Res5_20", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_20)

            dcC_Cos5_21 = New DataColumn("C_Cos5_21", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_21)

            dcC_Spe5_21 = New DataColumn("C_Spe5_21", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_21)

            dcC_Ded5_21 = New DataColumn("C_Ded5_21", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_21)

            dcC_Res5_21 = New DataColumn("C_Res5_21", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_21)

            dcC_Cos5_22 = New DataColumn("C_Cos5_22", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_22)

            dcC_Spe5_22 = New DataColumn("C_Spe5_22", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_22)

            dcC_Ded5_22 = New DataColumn("C_Ded5_22", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_22)

            dcC_Res5_22 = New DataColumn("C_Res5_22", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_22)

            dcC_Cos5_23 = New DataColumn("C_Cos5_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_23)

            dcC_Spe5_23 = New DataColumn("C_Spe5_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_23)

            dcC_Ded5_23 = New DataColumn("C_Ded5_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_23)

            dcC_Res5_23 = New DataColumn("C_Res5_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_23)

            ' The Calc_C flags run from suffix 19 to 24, one Short per suffix. This range differs
            ' from the 18 to 23 used by the C_ groups above.
            dcCalc_C_19 = New DataColumn("Calc_C_19", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_19)

            dcCalc_C_20 = New DataColumn("Calc_C_20", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_20)

            dcCalc_C_21 = New DataColumn("Calc_C_21", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_21)

            dcCalc_C_22 = New DataColumn("Calc_C_22", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_22)

            dcCalc_C_23 = New DataColumn("Calc_C_23", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_23)

            dcCalc_C_24 = New DataColumn("Calc_C_24", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_24)

            ' In each C_x_y column the second number is never lower than the first, and it is
            ' never more than four above it. For example, 22 pairs with 23 through 26, and 24
            ' pairs with 24 through 28.
            dcC_19_23 = New DataColumn("C_19_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_19_23)

            dcC_20_23 = New DataColumn("C_20_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_20_23)

            dcC_20_24 = New DataColumn("C_20_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_20_24)

            dcC_21_23 = New DataColumn("C_21_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_21_23)

            dcC_21_24 = New DataColumn("C_21_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_21_24)

            dcC_21_25 = New DataColumn("C_21_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_21_25)

            dcC_22_23 = New DataColumn("C_22_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_22_23)

            dcC_22_24 = New DataColumn("C_22_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_22_24)

            dcC_22_25 = New DataColumn("C_22_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_22_25)

            dcC_22_26 = New DataColumn("C_22_26", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_22_26)

            dcC_23_23 = New DataColumn("C_23_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_23)

            dcC_23_24 = New DataColumn("C_23_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_24)

            dcC_23_25 = New DataColumn("C_23_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_25)

            dcC_23_26 = New DataColumn("C_23_26", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_26)

            dcC_23_27 = New DataColumn("C_23_27", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_27)

            dcC_24_24 = New DataColumn("C_24_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_24)

            dcC_24_25 = New DataColumn("C_24_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_25)

            dcC_24_26 = New DataColumn("C_24_26", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_26)

            dcC_24_27 = New DataColumn("C_24_27", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_27)

            dcC_24_28 = New DataColumn("C_24_28", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_28)

            ' C_Tot_23 to C_Tot_28 cover exactly the second numbers used by the C_x_y columns
            ' above. Adding a column with a new second number needs a matching C_Tot column.
            dcC_Tot_23 = New DataColumn("C_Tot_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_23)

            dcC_Tot_24 = New DataColumn("C_Tot_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_24)

            dcC_Tot_25 = New DataColumn("C_Tot_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_25)

            dcC_Tot_26 = New DataColumn("C_Tot_26", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_26)

            dcC_Tot_27 = New DataColumn("C_Tot_27", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_27)

            dcC_Tot_28 = New DataColumn("C_Tot_28", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_28)

            ' These notes have the same 60-character limit as Annota1 to Annota6.
            dcC_Annota1 = New DataColumn("C_Annota1", GetType(String), Nothing, MappingType.Element)
            dcC_Annota1.MaxLength = 60
            Columns.Add(dcC_Annota1)

            dcC_Annota2 = New DataColumn("C_Annota2", GetType(String), Nothing, MappingType.Element)
            dcC_Annota2.MaxLength = 60
            Columns.Add(dcC_Annota2)

            dcH_ValBeniStr = New DataColumn("H_ValBeniStr", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcH_ValBeniStr)

            dcEsenteIva = New DataColumn("EsenteIva", GetType(String), Nothing, MappingType.Element)
            dcEsenteIva.MaxLength = 1
            Columns.Add(dcEsenteIva)

            dcVolAff = New DataColumn("VolAff", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcVolAff)

            dcAltreOp = New DataColumn("AltreOp", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcAltreOp)

            dcG17_StudiB = New DataColumn("G17_StudiB", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcG17_StudiB)

            dcIva = New DataColumn("Iva", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcIva)

            dcSplitPayment = New DataColumn("SplitPayment", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcSplitPayment)

            dcIvaDiCuiAnniPrec = New DataColumn("IvaDiCuiAnniPrec", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcIvaDiCuiAnniPrec)

            dcIvaDiCuiAnnoCorr = New DataColumn("IvaDiCuiAnnoCorr", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcIvaDiCuiAnnoCorr)

            dcG19_StudiC = New DataColumn("G19_StudiC", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcG19_StudiC)

            dcAltraIva = New DataColumn("AltraIva", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcAltraIva)

            dcE18A = New DataColumn("E18A", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE18A)

            ' This column is part of the primary key, so bridator three-character limit also caps every
            ' key value in this position.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)

            ' With seed 1 and step 1, the table gives 1, 2, 3 to the first three rows it creates.
            ' A row that is created but never added still uses up a value, so the numbers can have
            ' gaps. AutoIncrement does not make the column unique, and this column is not in the
            ' key, so a value set by hand can repeat.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            ' This column must hold a value but has no default and no autoincrement. Adding a row
            ' without setting it raises NoNullAllowedException.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)

            ' Passing True makes these three columns the table's primary key. Rows.Find then takes
            ' three values in this same order, and adding a row whose three values match an
            ' existing row raises ConstraintException. Sys_NumArc is part of the key even though
            ' it carries no "PK" extended property. The constraint must come after the Columns.Add
            ' calls, because a constraint can only use columns already in this table. A table
            ' holds one primary key, so a second constraint added with True fails.
            Constraints.Add(New UniqueConstraint("Uqc750_015", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

        End Sub

    End Class

#End Region


End Class
