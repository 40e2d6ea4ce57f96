Option Explicit On
Option Strict Off

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Collections.Generic
Imports Bridator.Framework.Base

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027DataTable
        Inherits DataTableBase
        Implements IEnumerable

#Region " Column var generator "
     
        ''' <summary>
        ''' Builds every column of the table and then the uniqueness rule. Columns are appended in
        ''' the order written here, so each column's ordinal is bridator position in this list, counting
        ''' from 0. Inserting or removing a column shifts the ordinal of every column after it. No
        ''' column gets a DefaultValue. Apart from Sys_Identity, Sys_NumDic and the three key
        ''' columns, every column accepts DBNull, and a new row holds DBNull in it until something
        ''' is assigned.
        ''' </summary>
        Private Sub InitClass()
            ' FLAG, DatVar and OraVar are text columns with upper lengths. MaxLength caps only
            ' String columns. A longer value raises an ArgumentException rather than being
            ' truncated, so text must be cut or checked before it is stored.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' At most one character. An empty string and DBNull are both accepted, and they are
            ' different values.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' At most six characters. The column is plain text, so any six characters pass, and no
            ' parsing or range check happens here.
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' At most four characters, under the same text-only rule as DatVar.
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            'UK750_027
            'dcFlagEdit
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' FlagEdit carries no PK marker and is not part of the unique constraint, so any
            ' number of rows may share a value.
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            'dcChiavePadre
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' At most four characters. This is the first column of the unique constraint at the
            ' end of the method.
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry is only a value in the column's ExtendedProperties bag. ADO.NET does
            ' not read that bag, so the marker neither enforces uniqueness nor blocks nulls. Both
            ' of those come from the UniqueConstraint at the end of the method. Code that looks
            ' for the marker finds it only on ChiavePadre and ChiaveCustom, never on Sys_NumArc,
            ' even though Sys_NumArc is the third column of the key.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
            'dcChiaveCustom
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' At most three characters. This is the second column of the unique constraint.
            dcChiaveCustom.MaxLength = 3
            ' Carries the same marker as ChiavePadre. If the key changes, this marker and the
            ' constraint's column list have to be changed together.
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            'dcCalc_N
            dcCalc_N = New DataColumn("Calc_N", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_N)
            ' Text of one character, not a number, so comparisons against it must use strings.
            dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcForzaQuadro.MaxLength = 1
            MyBase.Columns.Add(dcForzaQuadro)
            ' Int64 columns hold only whole numbers, roughly up to ±9.2 quintillion, with no
            ' fractional part. An amount with decimals must be rounded or scaled before it is
            ' stored here. A new row holds DBNull until assigned, so reading this column as a
            ' number without an IsNull check fails.
            dcN1DaRJ = New DataColumn("N1DaRJ", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1DaRJ)
            ' The _Ires suffix names a column separate from N1DaRJ. Nothing in this table ties the
            ' two values together, so each one is filled on bridator own.
            dcN1DaRJ_Ires = New DataColumn("N1DaRJ_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1DaRJ_Ires)
            ' N1Perd is a one-character text column placed among the N1 amounts. It cannot be
            ' summed with them.
            dcN1Perd = New DataColumn("N1Perd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN1Perd.MaxLength = 1
            MyBase.Columns.Add(dcN1Perd)
            dcN1ReddPerd = New DataColumn("N1ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1ReddPerd)
            dcN1RitAcc = New DataColumn("N1RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1RitAcc)
            dcN1ImpEst = New DataColumn("N1ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1ImpEst)
            dcN1Altri = New DataColumn("N1Altri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1Altri)
            ' The N2 group has the same four amount columns as the N1 group, but bridator flag N2Perd
            ' comes after the amounts rather than before. Code that walks these groups by ordinal
            ' cannot assume one layout for both.
            dcN2ReddPerd = New DataColumn("N2ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2ReddPerd)
            dcN2RitAcc = New DataColumn("N2RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2RitAcc)
            dcN2ImpEst = New DataColumn("N2ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2ImpEst)
            dcN2Altri = New DataColumn("N2Altri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2Altri)
            dcN2Perd = New DataColumn("N2Perd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN2Perd.MaxLength = 1
            MyBase.Columns.Add(dcN2Perd)
            ' The N3 group has three amount columns, no Altri column and no flag.
            dcN3ReddPerd = New DataColumn("N3ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN3ReddPerd)
            dcN3RitAcc = New DataColumn("N3RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN3RitAcc)
            dcN3ImpEst = New DataColumn("N3ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN3ImpEst)
            ' Each Bis column is a separate stored value. Nothing here derives it from the column
            ' without the suffix.
            dcTerDom = New DataColumn("TerDom", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTerDom)
            dcTerDomBis = New DataColumn("TerDomBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTerDomBis)
            dcTerAgr = New DataColumn("TerAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTerAgr)
            dcTerAgrBis = New DataColumn("TerAgrBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTerAgrBis)
            ' N4 has only RitAcc and Altri, N5 only ReddPerd and RitAcc, and N6 only the two
            ' ReddPerd columns. The groups do not share a fixed width.
            dcN4RitAcc = New DataColumn("N4RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN4RitAcc)
            dcN4Altri = New DataColumn("N4Altri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN4Altri)
            dcN5ReddPerd = New DataColumn("N5ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN5ReddPerd)
            dcN5RitAcc = New DataColumn("N5RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN5RitAcc)
            dcN6ReddPerd = New DataColumn("N6ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN6ReddPerd)
            dcN6ReddPerdBis = New DataColumn("N6ReddPerdBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN6ReddPerdBis)
            dcN7ReddPerd = New DataColumn("N7ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN7ReddPerd)
            dcN7RitAcc = New DataColumn("N7RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN7RitAcc)
            dcN7ImpEst = New DataColumn("N7ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN7ImpEst)
            ' The N8 group appears three times. The plain columns come first, then copies with the
            ' A suffix, then copies with the B suffix, four columns each. All twelve are stored
            ' independently.
            dcN8ReddPerd = New DataColumn("N8ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8ReddPerd)
            dcN8RitAcc = New DataColumn("N8RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8RitAcc)
            dcN8ImpEst = New DataColumn("N8ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8ImpEst)
            dcN8Altri = New DataColumn("N8Altri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8Altri)
            dcN8ReddPerdA = New DataColumn("N8ReddPerdA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8ReddPerdA)
            dcN8RitAccA = New DataColumn("N8RitAccA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8RitAccA)
            dcN8ImpEstA = New DataColumn("N8ImpEstA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8ImpEstA)
            dcN8AltriA = New DataColumn("N8AltriA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8AltriA)
            dcN8ReddPerdB = New DataColumn("N8ReddPerdB", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8ReddPerdB)
            dcN8RitAccB = New DataColumn("N8RitAccB", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8RitAccB)
            dcN8ImpEstB = New DataColumn("N8ImpEstB", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8ImpEstB)
            dcN8AltriB = New DataColumn("N8AltriB", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8AltriB)
            dcN9ReddPerd = New DataColumn("N9ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN9ReddPerd)
            dcN9RitAcc = New DataColumn("N9RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN9RitAcc)
            dcN9ImpEst = New DataColumn("N9ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN9ImpEst)
            ' N10 has a single column.
            dcN10ReddPerd = New DataColumn("N10ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN10ReddPerd)
            ' The third constructor argument is Nothing, so this column has no Expression and
            ' stores whatever is written to it. The table does not add up the Tot columns from the
            ' columns before them. After a component amount changes, the total keeps bridator old value
            ' until code writes it again.
            dcTotReddPer = New DataColumn("TotReddPer", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotReddPer)
            ' Like TotReddPer, this is stored and not computed.
            dcTotRitAcc = New DataColumn("TotRitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotRitAcc)
            dcTotImpPag = New DataColumn("TotImpPag", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpPag)
            dcTotAltri = New DataColumn("TotAltri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotAltri)
            dcN11ReddPerd = New DataColumn("N11ReddPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN11ReddPerd)
            dcN11RitAcc = New DataColumn("N11RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN11RitAcc)
            ' At most six characters of text.
            dcSezM = New DataColumn("SezM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSezM.MaxLength = 6
            MyBase.Columns.Add(dcSezM)
            ' TassSepAcc and N12 are standalone stored amounts.
            dcTassSepAcc = New DataColumn("TassSepAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTassSepAcc)
            dcN12 = New DataColumn("N12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN12)
            ' N13daRF, N13daRG and N13daRH come before N13 itself. N13 has no Expression, so it is
            ' not computed from them here.
            dcN13daRF = New DataColumn("N13daRF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN13daRF)
            dcN13daRG = New DataColumn("N13daRG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN13daRG)
            dcN13daRH = New DataColumn("N13daRH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN13daRH)
            dcN13 = New DataColumn("N13", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN13)
            ' The N14 amounts that follow are stored one by one. Their _Ires counterparts are
            ' added much later in the list, so the two sets do not sit next to each other by
            ' ordinal.
            dcN14DaRGPerd = New DataColumn("N14DaRGPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRGPerd)
            dcN14DaRFPerd = New DataColumn("N14DaRFPerd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRFPerd)
            dcN14DaRFPerdIll = New DataColumn("N14DaRFPerdIll", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRFPerdIll)
            dcN14DaRD15Perd = New DataColumn("N14DaRD15Perd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRD15Perd)
            dcN14DaRF64Perd = New DataColumn("N14DaRF64Perd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRF64Perd)
            dcN14DaRG32Perd = New DataColumn("N14DaRG32Perd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRG32Perd)
            dcN14DaRH10Perd = New DataColumn("N14DaRH10Perd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRH10Perd)
            ' N14DiPeriodo, N14Piena and N14LavAut each have a separate Int16 column named with a
            ' Calc prefix further down.
            dcN14DiPeriodo = New DataColumn("N14DiPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DiPeriodo)
            dcN14Piena = New DataColumn("N14Piena", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14Piena)
            dcN14LavAut = New DataColumn("N14LavAut", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14LavAut)
            ' N15RipCFC is Int16, unlike the Int64 amounts after it, and is limited to 32767.
            dcN15RipCFC = New DataColumn("N15RipCFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN15RipCFC)
            dcN15c1 = New DataColumn("N15c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN15c1)
            dcN15c2 = New DataColumn("N15c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN15c2)
            dcN15c3 = New DataColumn("N15c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN15c3)
            ' N15UtiDistr_Ires sits between N15c3 and N15c4 rather than at the end of bridator group.
            dcN15UtiDistr_Ires = New DataColumn("N15UtiDistr_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN15UtiDistr_Ires)
            dcN15c4 = New DataColumn("N15c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN15c4)
            ' N18 runs from c1 to c7. Only N18c7 has Tra and Man counterparts further down.
            dcN18c1 = New DataColumn("N18c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c1)
            dcN18c2 = New DataColumn("N18c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c2)
            dcN18c3 = New DataColumn("N18c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c3)
            dcN18c4 = New DataColumn("N18c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c4)
            dcN18c5 = New DataColumn("N18c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c5)
            dcN18c6 = New DataColumn("N18c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c6)
            dcN18c7 = New DataColumn("N18c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c7)
            ' N22c1 and N22c2 have counterparts named with a TR suffix, not Tra, further down.
            dcN22c1 = New DataColumn("N22c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN22c1)
            dcN22c2 = New DataColumn("N22c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN22c2)
            ' CreImp_Tot is stored like the four columns before it. For example, if RF, RG, RH and
            ' Altro hold 100, 200, 0 and 50, CreImp_Tot holds 350 only if code writes that value.
            dcCreImp_RF = New DataColumn("CreImp_RF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreImp_RF)
            dcCreImp_RG = New DataColumn("CreImp_RG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreImp_RG)
            dcCreImp_RH = New DataColumn("CreImp_RH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreImp_RH)
            dcCreImp_Altro = New DataColumn("CreImp_Altro", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreImp_Altro)
            dcCreImp_Tot = New DataColumn("CreImp_Tot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreImp_Tot)
            ' The AltriCre group mirrors the CreImp group: four parts and a stored total.
            dcAltriCre_RF = New DataColumn("AltriCre_RF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltriCre_RF)
            dcAltriCre_RG = New DataColumn("AltriCre_RG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltriCre_RG)
            dcAltriCre_RH = New DataColumn("AltriCre_RH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltriCre_RH)
            dcAltriCre_Altro = New DataColumn("AltriCre_Altro", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltriCre_Altro)
            dcAltriCre_Tot = New DataColumn("AltriCre_Tot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltriCre_Tot)
            ' Riten70 through RitAcc are standalone stored amounts.
            dcRiten70 = New DataColumn("Riten70", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRiten70)
            dcCreImpAreeSva = New DataColumn("CreImpAreeSva", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreImpAreeSva)
            dcRappAgenzia = New DataColumn("RappAgenzia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRappAgenzia)
            dcRappAgenziaRit = New DataColumn("RappAgenziaRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRappAgenziaRit)
            dcReddRic = New DataColumn("ReddRic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddRic)
            dcImpSosDedEx = New DataColumn("ImpSosDedEx", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSosDedEx)
            dcRitAcc = New DataColumn("RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRitAcc)
            ' TotReddEsZFU and TotReddZES are stored values with no Expression.
            dcTotReddEsZFU = New DataColumn("TotReddEsZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotReddEsZFU)
            dcTotReddZES = New DataColumn("TotReddZES", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotReddZES)
            dcProvNolImbar = New DataColumn("ProvNolImbar", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvNolImbar)
            dcUtiliSocSem = New DataColumn("UtiliSocSem", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUtiliSocSem)
            ' The "DiCui" column is a separate stored value. The table does not check it against
            ' UtiliSocSem.
            dcUtiliSocSemDiCuiDed = New DataColumn("UtiliSocSemDiCuiDed", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUtiliSocSemDiCuiDed)
            dcReddDom = New DataColumn("ReddDom", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddDom)
            dcReddAgr = New DataColumn("ReddAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddAgr)
            dcMaggReddDom = New DataColumn("MaggReddDom", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggReddDom)
            dcMaggReddAgr = New DataColumn("MaggReddAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggReddAgr)
            dcCapitSoc = New DataColumn("CapitSoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCapitSoc)
            ' CalcPerd is an Int16 placed among Int64 amounts. Bridator range is -32768 to 32767.
            dcCalcPerd = New DataColumn("CalcPerd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcPerd)
            dcReddPerdOrd = New DataColumn("ReddPerdOrd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddPerdOrd)
            dcReddPerdSempl = New DataColumn("ReddPerdSempl", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddPerdSempl)
            dcLavAut = New DataColumn("LavAut", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcLavAut)
            dcAllev = New DataColumn("Allev", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAllev)
            dcPartImpresa = New DataColumn("PartImpresa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPartImpresa)
            dcPartAssPro = New DataColumn("PartAssPro", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPartAssPro)
            dcPartSocSempl = New DataColumn("PartSocSempl", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPartSocSempl)
            dcTotaleRid = New DataColumn("TotaleRid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotaleRid)
            ' Calc_Perd is a different column from CalcPerd above. The two names differ only by
            ' the underscore.
            dcCalc_Perd = New DataColumn("Calc_Perd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_Perd)
            dcPerd_RedditiD = New DataColumn("Perd_RedditiD", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiD)
            dcPerd_RedditiH = New DataColumn("Perd_RedditiH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiH)
            dcPerd_RedditiJ = New DataColumn("Perd_RedditiJ", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiJ)
            dcPerd_RedditiF = New DataColumn("Perd_RedditiF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiF)
            dcPerd_RedditiG = New DataColumn("Perd_RedditiG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiG)
            ' The ZFU columns have no _Ires counterpart further down.
            dcPerd_ZFU_F = New DataColumn("Perd_ZFU_F", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_ZFU_F)
            dcPerd_ZFU_G = New DataColumn("Perd_ZFU_G", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_ZFU_G)
            dcPerd_ZFU_H = New DataColumn("Perd_ZFU_H", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_ZFU_H)
            dcPerd_NoLimitF = New DataColumn("Perd_NoLimitF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_NoLimitF)
            dcPerd_NoLimitG = New DataColumn("Perd_NoLimitG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_NoLimitG)
            dcPerd_NoLimitH = New DataColumn("Perd_NoLimitH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_NoLimitH)
            ' PerdPrecLim, PerdPrecPiena and the two PerdQuaRV columns also have no _Ires
            ' counterpart.
            dcPerdPrecLim = New DataColumn("PerdPrecLim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdPrecLim)
            dcPerdPrecPiena = New DataColumn("PerdPrecPiena", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdPrecPiena)
            dcPerdQuaRVLim = New DataColumn("PerdQuaRVLim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdQuaRVLim)
            dcPerdQuaRVPiena = New DataColumn("PerdQuaRVPiena", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdQuaRVPiena)
            ' Each Perd_RH, Perd_RF and Perd_RG group has Prov, a set of letter columns and Res.
            ' All of them are stored, and none is computed from the others here.
            dcPerd_RH_Prov = New DataColumn("Perd_RH_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_Prov)
            dcPerd_RH_F = New DataColumn("Perd_RH_F", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_F)
            dcPerd_RH_G = New DataColumn("Perd_RH_G", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_G)
            dcPerd_RH_D = New DataColumn("Perd_RH_D", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_D)
            dcPerd_RH_Res = New DataColumn("Perd_RH_Res", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_Res)
            dcPerd_RF_Prov = New DataColumn("Perd_RF_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RF_Prov)
            dcPerd_RF_D = New DataColumn("Perd_RF_D", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RF_D)
            dcPerd_RF_H = New DataColumn("Perd_RF_H", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RF_H)
            dcPerd_RF_Res = New DataColumn("Perd_RF_Res", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RF_Res)
            dcPerd_RG_Prov = New DataColumn("Perd_RG_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RG_Prov)
            dcPerd_RG_D = New DataColumn("Perd_RG_D", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RG_D)
            dcPerd_RG_H = New DataColumn("Perd_RG_H", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RG_H)
            dcPerd_RG_Res = New DataColumn("Perd_RG_Res", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RG_Res)
            ' Each RS134 group has bridator own set of letter columns: c5 and c6 carry H, while c7
            ' carries F and G.
            dcPerd_RS134c5_Prov = New DataColumn("Perd_RS134c5_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c5_Prov)
            dcPerd_RS134c5_H = New DataColumn("Perd_RS134c5_H", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c5_H)
            dcPerd_RS134c5_Res = New DataColumn("Perd_RS134c5_Res", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c5_Res)
            dcPerd_RS134c6_Prov = New DataColumn("Perd_RS134c6_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c6_Prov)
            dcPerd_RS134c6_H = New DataColumn("Perd_RS134c6_H", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c6_H)
            dcPerd_RS134c6_Res = New DataColumn("Perd_RS134c6_Res", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c6_Res)
            dcPerd_RS134c7_Prov = New DataColumn("Perd_RS134c7_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c7_Prov)
            dcPerd_RS134c7_F = New DataColumn("Perd_RS134c7_F", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c7_F)
            dcPerd_RS134c7_G = New DataColumn("Perd_RS134c7_G", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c7_G)
            dcPerd_RS134c7_Res = New DataColumn("Perd_RS134c7_Res", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c7_Res)
            ' The Perd_Lim and Perd_Piena groups use the same suffix order: Prov, J, F, G, D, H,
            ' Res.
            dcPerd_Lim_Prov = New DataColumn("Perd_Lim_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_Prov)
            dcPerd_Lim_J = New DataColumn("Perd_Lim_J", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_J)
            dcPerd_Lim_F = New DataColumn("Perd_Lim_F", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_F)
            dcPerd_Lim_G = New DataColumn("Perd_Lim_G", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_G)
            dcPerd_Lim_D = New DataColumn("Perd_Lim_D", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_D)
            dcPerd_Lim_H = New DataColumn("Perd_Lim_H", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_H)
            dcPerd_Lim_Res = New DataColumn("Perd_Lim_Res", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_Res)
            dcPerd_Piena_Prov = New DataColumn("Perd_Piena_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_Prov)
            dcPerd_Piena_J = New DataColumn("Perd_Piena_J", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_J)
            dcPerd_Piena_F = New DataColumn("Perd_Piena_F", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_F)
            dcPerd_Piena_G = New DataColumn("Perd_Piena_G", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_G)
            dcPerd_Piena_D = New DataColumn("Perd_Piena_D", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_D)
            dcPerd_Piena_H = New DataColumn("Perd_Piena_H", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_H)
            dcPerd_Piena_Res = New DataColumn("Perd_Piena_Res", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_Res)
            ' TotPerdite1 through TotPerdite7 are seven stored totals, with no Expression linking
            ' them to the loss columns above.
            dcTotPerdite1 = New DataColumn("TotPerdite1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite1)
            dcTotPerdite2 = New DataColumn("TotPerdite2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite2)
            dcTotPerdite3 = New DataColumn("TotPerdite3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite3)
            dcTotPerdite4 = New DataColumn("TotPerdite4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite4)
            dcTotPerdite5 = New DataColumn("TotPerdite5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite5)
            dcTotPerdite6 = New DataColumn("TotPerdite6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite6)
            dcTotPerdite7 = New DataColumn("TotPerdite7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite7)
            ' CalcS5PerdLim is an Int16 placed before the Int64 S5PerdLim. CalcS6PerdPiena and
            ' S6PerdPiena follow the same pattern.
            dcCalcS5PerdLim = New DataColumn("CalcS5PerdLim", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcS5PerdLim)
            dcS5PerdLim = New DataColumn("S5PerdLim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS5PerdLim)
            dcCalcS6PerdPiena = New DataColumn("CalcS6PerdPiena", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcS6PerdPiena)
            dcS6PerdPiena = New DataColumn("S6PerdPiena", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS6PerdPiena)
            ' The RS columns come in pairs, a MaggCorr column followed by an Imposta column for
            ' RF, RG, RE and RQ80.
            dcRS_MaggCorrRF = New DataColumn("RS_MaggCorrRF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRS_MaggCorrRF)
            dcRS_ImpostaRF = New DataColumn("RS_ImpostaRF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRS_ImpostaRF)
            dcRS_MaggCorrRG = New DataColumn("RS_MaggCorrRG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRS_MaggCorrRG)
            dcRS_ImpostaRG = New DataColumn("RS_ImpostaRG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRS_ImpostaRG)
            dcRS_MaggCorrRE = New DataColumn("RS_MaggCorrRE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRS_MaggCorrRE)
            dcRS_ImpostaRE = New DataColumn("RS_ImpostaRE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRS_ImpostaRE)
            dcRS_MaggCorrRQ80 = New DataColumn("RS_MaggCorrRQ80", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRS_MaggCorrRQ80)
            dcRS_ImpostaRQ80 = New DataColumn("RS_ImpostaRQ80", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRS_ImpostaRQ80)
            ' The _Ires block repeats the loss columns, but it has no ZFU, PerdPrec, PerdQuaRV, S5
            ' or S6 columns.
            dcCalc_Perd_Ires = New DataColumn("Calc_Perd_Ires", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_Perd_Ires)
            dcPerd_RedditiD_Ires = New DataColumn("Perd_RedditiD_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiD_Ires)
            dcPerd_RedditiH_Ires = New DataColumn("Perd_RedditiH_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiH_Ires)
            dcPerd_RedditiJ_Ires = New DataColumn("Perd_RedditiJ_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiJ_Ires)
            dcPerd_RedditiF_Ires = New DataColumn("Perd_RedditiF_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiF_Ires)
            dcPerd_RedditiG_Ires = New DataColumn("Perd_RedditiG_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RedditiG_Ires)
            dcPerd_NoLimitF_Ires = New DataColumn("Perd_NoLimitF_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_NoLimitF_Ires)
            dcPerd_NoLimitG_Ires = New DataColumn("Perd_NoLimitG_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_NoLimitG_Ires)
            dcPerd_NoLimitH_Ires = New DataColumn("Perd_NoLimitH_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_NoLimitH_Ires)
            dcPerd_RH_Prov_Ires = New DataColumn("Perd_RH_Prov_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_Prov_Ires)
            dcPerd_RH_F_Ires = New DataColumn("Perd_RH_F_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_F_Ires)
            dcPerd_RH_G_Ires = New DataColumn("Perd_RH_G_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_G_Ires)
            dcPerd_RH_D_Ires = New DataColumn("Perd_RH_D_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_D_Ires)
            dcPerd_RH_Res_Ires = New DataColumn("Perd_RH_Res_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RH_Res_Ires)
            dcPerd_RF_Prov_Ires = New DataColumn("Perd_RF_Prov_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RF_Prov_Ires)
            dcPerd_RF_D_Ires = New DataColumn("Perd_RF_D_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RF_D_Ires)
            dcPerd_RF_H_Ires = New DataColumn("Perd_RF_H_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RF_H_Ires)
            dcPerd_RF_Res_Ires = New DataColumn("Perd_RF_Res_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RF_Res_Ires)
            dcPerd_RG_Prov_Ires = New DataColumn("Perd_RG_Prov_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RG_Prov_Ires)
            dcPerd_RG_D_Ires = New DataColumn("Perd_RG_D_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RG_D_Ires)
            dcPerd_RG_H_Ires = New DataColumn("Perd_RG_H_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RG_H_Ires)
            dcPerd_RG_Res_Ires = New DataColumn("Perd_RG_Res_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RG_Res_Ires)
            ' These RS134 columns end in _I rather than _Ires. A lookup that appends "_Ires" to
            ' the base name will not find them.
            dcPerd_RS134c5_Prov_I = New DataColumn("Perd_RS134c5_Prov_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c5_Prov_I)
            dcPerd_RS134c5_H_I = New DataColumn("Perd_RS134c5_H_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c5_H_I)
            dcPerd_RS134c5_Res_I = New DataColumn("Perd_RS134c5_Res_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c5_Res_I)
            dcPerd_RS134c6_Prov_I = New DataColumn("Perd_RS134c6_Prov_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c6_Prov_I)
            dcPerd_RS134c6_H_I = New DataColumn("Perd_RS134c6_H_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c6_H_I)
            dcPerd_RS134c6_Res_I = New DataColumn("Perd_RS134c6_Res_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c6_Res_I)
            dcPerd_RS134c7_Prov_I = New DataColumn("Perd_RS134c7_Prov_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c7_Prov_I)
            dcPerd_RS134c7_F_I = New DataColumn("Perd_RS134c7_F_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c7_F_I)
            dcPerd_RS134c7_G_I = New DataColumn("Perd_RS134c7_G_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c7_G_I)
            dcPerd_RS134c7_Res_I = New DataColumn("Perd_RS134c7_Res_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_RS134c7_Res_I)
            dcPerd_Lim_Prov_Ires = New DataColumn("Perd_Lim_Prov_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_Prov_Ires)
            dcPerd_Lim_J_Ires = New DataColumn("Perd_Lim_J_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_J_Ires)
            dcPerd_Lim_F_Ires = New DataColumn("Perd_Lim_F_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_F_Ires)
            dcPerd_Lim_G_Ires = New DataColumn("Perd_Lim_G_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_G_Ires)
            dcPerd_Lim_D_Ires = New DataColumn("Perd_Lim_D_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_D_Ires)
            dcPerd_Lim_H_Ires = New DataColumn("Perd_Lim_H_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_H_Ires)
            dcPerd_Lim_Res_Ires = New DataColumn("Perd_Lim_Res_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Lim_Res_Ires)
            dcPerd_Piena_Prov_Ires = New DataColumn("Perd_Piena_Prov_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_Prov_Ires)
            dcPerd_Piena_J_Ires = New DataColumn("Perd_Piena_J_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_J_Ires)
            dcPerd_Piena_F_Ires = New DataColumn("Perd_Piena_F_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_F_Ires)
            dcPerd_Piena_G_Ires = New DataColumn("Perd_Piena_G_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_G_Ires)
            dcPerd_Piena_D_Ires = New DataColumn("Perd_Piena_D_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_D_Ires)
            dcPerd_Piena_H_Ires = New DataColumn("Perd_Piena_H_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_H_Ires)
            dcPerd_Piena_Res_Ires = New DataColumn("Perd_Piena_Res_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_Piena_Res_Ires)
            dcTotPerdite1_Ires = New DataColumn("TotPerdite1_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite1_Ires)
            dcTotPerdite2_Ires = New DataColumn("TotPerdite2_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite2_Ires)
            dcTotPerdite3_Ires = New DataColumn("TotPerdite3_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite3_Ires)
            dcTotPerdite4_Ires = New DataColumn("TotPerdite4_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite4_Ires)
            dcTotPerdite5_Ires = New DataColumn("TotPerdite5_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite5_Ires)
            dcTotPerdite6_Ires = New DataColumn("TotPerdite6_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite6_Ires)
            dcTotPerdite7_Ires = New DataColumn("TotPerdite7_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotPerdite7_Ires)
            ' The N16 columns have Tra and Man counterparts much further down, except N16c2.
            dcN16Somme = New DataColumn("N16Somme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Somme)
            dcN16Contr = New DataColumn("N16Contr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Contr)
            dcN16Inden = New DataColumn("N16Inden", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Inden)
            dcN16Enasarco = New DataColumn("N16Enasarco", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16Enasarco)
            dcN16c1 = New DataColumn("N16c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16c1)
            dcN16c2 = New DataColumn("N16c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16c2)
            ' N17MutuiAgr through N17ErogOV are stored amounts. Most of them have Tra and Man
            ' counterparts further down.
            dcN17MutuiAgr = New DataColumn("N17MutuiAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiAgr)
            dcN17MutuiAgrNew = New DataColumn("N17MutuiAgrNew", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiAgrNew)
            dcN17MutuiImm = New DataColumn("N17MutuiImm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiImm)
            dcN17MutuiMan = New DataColumn("N17MutuiMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiMan)
            dcN17Spese = New DataColumn("N17Spese", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17Spese)
            dcN17ErogStudio = New DataColumn("N17ErogStudio", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogStudio)
            dcN17ErogSpett = New DataColumn("N17ErogSpett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogSpett)
            dcN17ErogMusic = New DataColumn("N17ErogMusic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogMusic)
            dcN17ErogSocc = New DataColumn("N17ErogSocc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogSocc)
            dcN17ErogVenezia = New DataColumn("N17ErogVenezia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogVenezia)
            ' N17ErogCalamStraord is shortened to N17ErogCalamStra in bridator Tra and Man
            ' counterparts.
            dcN17ErogCalamStraord = New DataColumn("N17ErogCalamStraord", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogCalamStraord)
            dcN17AltriOneri = New DataColumn("N17AltriOneri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17AltriOneri)
            dcN17Verde = New DataColumn("N17Verde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17Verde)
            dcN17VerdeCond = New DataColumn("N17VerdeCond", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17VerdeCond)
            dcN17ErogONLUS = New DataColumn("N17ErogONLUS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogONLUS)
            dcN17ErogOV = New DataColumn("N17ErogOV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogOV)
            ' N17c1 through N17c43 run in sequence. Three Int16 NumModRN17 columns are placed
            ' inside the run, so the N17c columns do not have consecutive ordinals.
            dcN17c1 = New DataColumn("N17c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c1)
            dcN17c2 = New DataColumn("N17c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c2)
            dcN17c3 = New DataColumn("N17c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c3)
            dcN17c4 = New DataColumn("N17c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c4)
            dcN17c5 = New DataColumn("N17c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c5)
            dcN17c6 = New DataColumn("N17c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c6)
            dcN17c7 = New DataColumn("N17c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c7)
            dcN17c8 = New DataColumn("N17c8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c8)
            dcN17c9 = New DataColumn("N17c9", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c9)
            dcN17c10 = New DataColumn("N17c10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c10)
            dcN17c11 = New DataColumn("N17c11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c11)
            dcN17c12 = New DataColumn("N17c12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c12)
            dcN17c13 = New DataColumn("N17c13", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c13)
            dcN17c14 = New DataColumn("N17c14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c14)
            dcN17c15 = New DataColumn("N17c15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c15)
            dcN17c16 = New DataColumn("N17c16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c16)
            dcN17c17 = New DataColumn("N17c17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c17)
            dcN17c18 = New DataColumn("N17c18", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c18)
            dcN17c19 = New DataColumn("N17c19", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c19)
            ' An Int16 column placed between N17c19 and N17c20.
            dcNumModRN17_11_19A = New DataColumn("NumModRN17_11_19A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModRN17_11_19A)
            dcN17c20 = New DataColumn("N17c20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c20)
            dcN17c21 = New DataColumn("N17c21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c21)
            dcN17c22 = New DataColumn("N17c22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c22)
            dcN17c23 = New DataColumn("N17c23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c23)
            dcN17c24 = New DataColumn("N17c24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c24)
            ' An Int16 column placed between N17c24 and N17c25.
            dcNumModRN17_24_24C = New DataColumn("NumModRN17_24_24C", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModRN17_24_24C)
            dcN17c25 = New DataColumn("N17c25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c25)
            dcN17c26 = New DataColumn("N17c26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c26)
            dcN17c27 = New DataColumn("N17c27", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c27)
            dcN17c28 = New DataColumn("N17c28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c28)
            dcN17c29 = New DataColumn("N17c29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c29)
            dcN17c30 = New DataColumn("N17c30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c30)
            dcN17c31 = New DataColumn("N17c31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c31)
            dcN17c32 = New DataColumn("N17c32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c32)
            dcN17c33 = New DataColumn("N17c33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c33)
            dcN17c34 = New DataColumn("N17c34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c34)
            dcN17c35 = New DataColumn("N17c35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c35)
            ' An Int16 column placed between N17c35 and N17c36.
            dcNumModRN17_33_35A = New DataColumn("NumModRN17_33_35A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModRN17_33_35A)
            dcN17c36 = New DataColumn("N17c36", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c36)
            dcN17c37 = New DataColumn("N17c37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c37)
            dcN17c38 = New DataColumn("N17c38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c38)
            dcN17c39 = New DataColumn("N17c39", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c39)
            dcN17c40 = New DataColumn("N17c40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c40)
            dcN17c41 = New DataColumn("N17c41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c41)
            dcN17c42 = New DataColumn("N17c42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c42)
            dcN17c43 = New DataColumn("N17c43", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c43)
            ' The N19 group alternates an eight-character text column with an Int64 column, three
            ' pairs in all. The N20 group and the later _2 sets use the same layout.
            dcN19c1 = New DataColumn("N19c1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN19c1.MaxLength = 8
            MyBase.Columns.Add(dcN19c1)
            dcN19c2 = New DataColumn("N19c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN19c2)
            dcN19c3 = New DataColumn("N19c3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN19c3.MaxLength = 8
            MyBase.Columns.Add(dcN19c3)
            dcN19c4 = New DataColumn("N19c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN19c4)
            dcN19c5 = New DataColumn("N19c5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN19c5.MaxLength = 8
            MyBase.Columns.Add(dcN19c5)
            dcN19c6 = New DataColumn("N19c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN19c6)
            dcN20c1 = New DataColumn("N20c1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN20c1.MaxLength = 8
            MyBase.Columns.Add(dcN20c1)
            dcN20c2 = New DataColumn("N20c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN20c2)
            dcN20c3 = New DataColumn("N20c3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN20c3.MaxLength = 8
            MyBase.Columns.Add(dcN20c3)
            dcN20c4 = New DataColumn("N20c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN20c4)
            dcN20c5 = New DataColumn("N20c5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN20c5.MaxLength = 8
            MyBase.Columns.Add(dcN20c5)
            dcN20c6 = New DataColumn("N20c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN20c6)
            ' N21 is followed by N21c2. There is no N21c1.
            dcN21 = New DataColumn("N21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN21)
            dcN21c2 = New DataColumn("N21c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN21c2)
            dcN23 = New DataColumn("N23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN23)
            dcN24 = New DataColumn("N24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN24)
            dcN25 = New DataColumn("N25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN25)
            ' N26c4_DaSP, N26c4_Altri and N26c4 are three stored columns. The table does not
            ' compute N26c4 from the other two.
            dcN26c1 = New DataColumn("N26c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26c1)
            dcN26c2 = New DataColumn("N26c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26c2)
            dcN26c3 = New DataColumn("N26c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26c3)
            dcN26c4_DaSP = New DataColumn("N26c4_DaSP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26c4_DaSP)
            dcN26c4_Altri = New DataColumn("N26c4_Altri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26c4_Altri)
            dcN26c4 = New DataColumn("N26c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26c4)
            dcN26c5 = New DataColumn("N26c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26c5)
            ' N26DiCui60 and N26DiCui30 have Tra counterparts added near the end, listed with 30
            ' before 60. They have no Man counterparts.
            dcN26DiCui60 = New DataColumn("N26DiCui60", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26DiCui60)
            dcN26DiCui30 = New DataColumn("N26DiCui30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26DiCui30)
            dcN26c6 = New DataColumn("N26c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26c6)
            dcN26c7 = New DataColumn("N26c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26c7)
            ' NumRighiS41 is Int16, so it stays within 32767.
            dcNumRighiS41 = New DataColumn("NumRighiS41", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiS41)
            dcS41TotRit = New DataColumn("S41TotRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS41TotRit)
            ' The DedAce columns are stored amounts. Only DedAceResPrecDich_F is Int16.
            dcDedAceCredDaRest = New DataColumn("DedAceCredDaRest", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceCredDaRest)
            dcDedAceSpettante = New DataColumn("DedAceSpettante", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceSpettante)
            dcDedAceResDichOld = New DataColumn("DedAceResDichOld", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceResDichOld)
            ' An Int16 column placed just before the Int64 DedAceResPrecDich.
            dcDedAceResPrecDich_F = New DataColumn("DedAceResPrecDich_F", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceResPrecDich_F)
            dcDedAceResPrecDich = New DataColumn("DedAceResPrecDich", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceResPrecDich)
            dcDedAceRicevuto = New DataColumn("DedAceRicevuto", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceRicevuto)
            dcDedAceCompensato = New DataColumn("DedAceCompensato", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceCompensato)
            dcDedAceAttribuito = New DataColumn("DedAceAttribuito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceAttribuito)
            dcDedAceCeduto = New DataColumn("DedAceCeduto", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceCeduto)
            dcDedAceRimborso = New DataColumn("DedAceRimborso", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceRimborso)
            dcDedAceTraspCons = New DataColumn("DedAceTraspCons", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceTraspCons)
            dcDedAceResiduo = New DataColumn("DedAceResiduo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceResiduo)
            dcDedAceRiversato = New DataColumn("DedAceRiversato", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedAceRiversato)
            ' The S45 group mixes Int64 amounts with the Int16 columns S45PatrNettoCalc, S45Flag
            ' and S45GG.
            dcS45Incr = New DataColumn("S45Incr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45Incr)
            dcS45Decr = New DataColumn("S45Decr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45Decr)
            dcS45Rid = New DataColumn("S45Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45Rid)
            dcS45Diff = New DataColumn("S45Diff", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45Diff)
            dcS45PatrNettoCalc = New DataColumn("S45PatrNettoCalc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45PatrNettoCalc)
            dcS45PatrNetto = New DataColumn("S45PatrNetto", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45PatrNetto)
            dcS45Flag = New DataColumn("S45Flag", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45Flag)
            dcS45GG = New DataColumn("S45GG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45GG)
            dcS45MinImp = New DataColumn("S45MinImp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45MinImp)
            dcS45Rend = New DataColumn("S45Rend", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45Rend)
            dcS45DaRV = New DataColumn("S45DaRV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45DaRV)
            dcS45TotRendAttr = New DataColumn("S45TotRendAttr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45TotRendAttr)
            dcS45RendTot = New DataColumn("S45RendTot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45RendTot)
            dcS45EccCreIrap = New DataColumn("S45EccCreIrap", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45EccCreIrap)
            dcS45EccAttr = New DataColumn("S45EccAttr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45EccAttr)
            dcS45RecACEInn = New DataColumn("S45RecACEInn", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45RecACEInn)
            ' At most eleven characters of text. Because the column is text rather than numeric,
            ' leading zeros are kept.
            dcS45ParIva = New DataColumn("S45ParIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcS45ParIva.MaxLength = 11
            MyBase.Columns.Add(dcS45ParIva)
            ' S46c1 is Int16. S46c2 through S46c11 are Int64.
            dcS46c1 = New DataColumn("S46c1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c1)
            dcS46c2 = New DataColumn("S46c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c2)
            dcS46c3 = New DataColumn("S46c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c3)
            dcS46c4 = New DataColumn("S46c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c4)
            dcS46c5 = New DataColumn("S46c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c5)
            dcS46c6 = New DataColumn("S46c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c6)
            dcS46c7 = New DataColumn("S46c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c7)
            dcS46c8 = New DataColumn("S46c8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c8)
            dcS46c9 = New DataColumn("S46c9", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c9)
            dcS46c10 = New DataColumn("S46c10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c10)
            dcS46c11 = New DataColumn("S46c11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS46c11)
            ' The DedACE and ACE columns come in two runs over the letters J, F, G, H and D, in
            ' that order.
            dcRJ_DedACE = New DataColumn("RJ_DedACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRJ_DedACE)
            dcRF_DedACE = New DataColumn("RF_DedACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRF_DedACE)
            dcRG_DedACE = New DataColumn("RG_DedACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRG_DedACE)
            dcRH_DedACE = New DataColumn("RH_DedACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRH_DedACE)
            dcRD_DedACE = New DataColumn("RD_DedACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRD_DedACE)
            dcRJ_ACE = New DataColumn("RJ_ACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRJ_ACE)
            dcRF_ACE = New DataColumn("RF_ACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRF_ACE)
            dcRG_ACE = New DataColumn("RG_ACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRG_ACE)
            dcRH_ACE = New DataColumn("RH_ACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRH_ACE)
            dcRD_ACE = New DataColumn("RD_ACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRD_ACE)
            ' TotUtil and Residuo_ACE are stored, with no Expression.
            dcTotUtil = New DataColumn("TotUtil", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotUtil)
            dcResiduo_ACE = New DataColumn("Residuo_ACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcResiduo_ACE)
            ' NumModStartup is Int16, so it stays within 32767.
            dcNumModStartup = New DataColumn("NumModStartup", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModStartup)
            ' S124 and bridator parts are stored independently. Two more parts, with c3 and c4
            ' suffixes, are added near the end.
            dcS124DetrTotStartUp = New DataColumn("S124DetrTotStartUp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS124DetrTotStartUp)
            dcS124DetrTotPM = New DataColumn("S124DetrTotPM", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS124DetrTotPM)
            dcS124TotInv = New DataColumn("S124TotInv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS124TotInv)
            dcS124 = New DataColumn("S124", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS124)
            ' RF_Z, RG_Z, DiCuiIll_Z and RH11_Z have _Ires counterparts only for RF, RG and RH11.
            dcRF_Z = New DataColumn("RF_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRF_Z)
            dcRG_Z = New DataColumn("RG_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRG_Z)
            dcDiCuiIll_Z = New DataColumn("DiCuiIll_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDiCuiIll_Z)
            dcRH11_Z = New DataColumn("RH11_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRH11_Z)
            ' NumModZoneFranche is Int16, so it stays within 32767.
            dcNumModZoneFranche = New DataColumn("NumModZoneFranche", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModZoneFranche)
            dcReddEsRF_Z = New DataColumn("ReddEsRF_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddEsRF_Z)
            dcReddEsRG_Z = New DataColumn("ReddEsRG_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddEsRG_Z)
            dcReddEsRH_Z = New DataColumn("ReddEsRH_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddEsRH_Z)
            dcReddEsRE_Z = New DataColumn("ReddEsRE_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddEsRE_Z)
            dcPerdRF_Z = New DataColumn("PerdRF_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRF_Z)
            dcPerdRG_Z = New DataColumn("PerdRG_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRG_Z)
            dcPerdRH_Z = New DataColumn("PerdRH_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRH_Z)
            ' PerdRE has no _Z suffix, unlike the loss columns around it.
            dcPerdRE = New DataColumn("PerdRE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRE)
            dcPerdRHDiCuiIll_Z = New DataColumn("PerdRHDiCuiIll_Z", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdRHDiCuiIll_Z)
            ' At most one character of text.
            dcS134TraspStrada = New DataColumn("S134TraspStrada", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcS134TraspStrada.MaxLength = 1
            MyBase.Columns.Add(dcS134TraspStrada)
            dcS134LimDed = New DataColumn("S134LimDed", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS134LimDed)
            ' S134TotDip and S134GG are Int16, limited to 32767.
            dcS134TotDip = New DataColumn("S134TotDip", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS134TotDip)
            dcS134GG = New DataColumn("S134GG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS134GG)
            dcS134LimMaxDed = New DataColumn("S134LimMaxDed", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS134LimMaxDed)
            dcS134TotRedEsFruito = New DataColumn("S134TotRedEsFruito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS134TotRedEsFruito)
            dcS134LimMaxDedRes = New DataColumn("S134LimMaxDedRes", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS134LimMaxDedRes)
            dcS411 = New DataColumn("S411", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS411)
            ' Calc_Estero is an Int16 placed ahead of the four R blocks.
            dcCalc_Estero = New DataColumn("Calc_Estero", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_Estero)
            ' R1 through R4 have the same seven-column layout: Anno of four characters, CodEst of
            ' three characters, four Int64 amounts and an Int16. A change to one block's layout
            ' needs the same change in the other three to keep their ordinals in step.
            dcR1_Anno = New DataColumn("R1_Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Four characters of text. No numeric or range check applies.
            dcR1_Anno.MaxLength = 4
            MyBase.Columns.Add(dcR1_Anno)
            dcR1_CodEst = New DataColumn("R1_CodEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR1_CodEst.MaxLength = 3
            MyBase.Columns.Add(dcR1_CodEst)
            dcR1_RedEst = New DataColumn("R1_RedEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_RedEst)
            dcR1_ImpEst = New DataColumn("R1_ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_ImpEst)
            dcR1_FigEst = New DataColumn("R1_FigEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_FigEst)
            dcR1_ImpFig = New DataColumn("R1_ImpFig", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_ImpFig)
            dcR1_QuaRifEst = New DataColumn("R1_QuaRifEst", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_QuaRifEst)
            dcR2_Anno = New DataColumn("R2_Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR2_Anno.MaxLength = 4
            MyBase.Columns.Add(dcR2_Anno)
            dcR2_CodEst = New DataColumn("R2_CodEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR2_CodEst.MaxLength = 3
            MyBase.Columns.Add(dcR2_CodEst)
            dcR2_RedEst = New DataColumn("R2_RedEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_RedEst)
            dcR2_ImpEst = New DataColumn("R2_ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_ImpEst)
            dcR2_FigEst = New DataColumn("R2_FigEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_FigEst)
            dcR2_ImpFig = New DataColumn("R2_ImpFig", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_ImpFig)
            dcR2_QuaRifEst = New DataColumn("R2_QuaRifEst", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_QuaRifEst)
            dcR3_Anno = New DataColumn("R3_Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR3_Anno.MaxLength = 4
            MyBase.Columns.Add(dcR3_Anno)
            dcR3_CodEst = New DataColumn("R3_CodEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR3_CodEst.MaxLength = 3
            MyBase.Columns.Add(dcR3_CodEst)
            dcR3_RedEst = New DataColumn("R3_RedEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_RedEst)
            dcR3_ImpEst = New DataColumn("R3_ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_ImpEst)
            dcR3_FigEst = New DataColumn("R3_FigEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_FigEst)
            dcR3_ImpFig = New DataColumn("R3_ImpFig", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_ImpFig)
            dcR3_QuaRifEst = New DataColumn("R3_QuaRifEst", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_QuaRifEst)
            dcR4_Anno = New DataColumn("R4_Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR4_Anno.MaxLength = 4
            MyBase.Columns.Add(dcR4_Anno)
            dcR4_CodEst = New DataColumn("R4_CodEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR4_CodEst.MaxLength = 3
            MyBase.Columns.Add(dcR4_CodEst)
            dcR4_RedEst = New DataColumn("R4_RedEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_RedEst)
            dcR4_ImpEst = New DataColumn("R4_ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_ImpEst)
            dcR4_FigEst = New DataColumn("R4_FigEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_FigEst)
            dcR4_ImpFig = New DataColumn("R4_ImpFig", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_ImpFig)
            dcR4_QuaRifEst = New DataColumn("R4_QuaRifEst", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_QuaRifEst)
            ' TotRedEst, TotImpEst, TotFigEst and TotImpFig are stored totals. The table does not
            ' sum the R blocks into them.
            dcTotRedEst = New DataColumn("TotRedEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotRedEst)
            dcTotImpEst = New DataColumn("TotImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpEst)
            dcTotFigEst = New DataColumn("TotFigEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotFigEst)
            dcTotImpFig = New DataColumn("TotImpFig", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpFig)
            ' RipRM is Int16.
            dcRipRM = New DataColumn("RipRM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipRM)
            ' A second set of four blocks, R1 through R4, each with a code of up to 16 characters,
            ' a name of up to 50 characters, a one-character flag, five Int64 amounts and an
            ' Int16.
            dcR1_CodFisCont = New DataColumn("R1_CodFisCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR1_CodFisCont.MaxLength = 16
            MyBase.Columns.Add(dcR1_CodFisCont)
            dcR1_Denom1 = New DataColumn("R1_Denom1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' A value longer than 50 characters raises an ArgumentException, so names must be cut
            ' before they are stored.
            dcR1_Denom1.MaxLength = 50
            MyBase.Columns.Add(dcR1_Denom1)
            dcR1_SoggNoRes = New DataColumn("R1_SoggNoRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR1_SoggNoRes.MaxLength = 1
            MyBase.Columns.Add(dcR1_SoggNoRes)
            dcR1_Reddito = New DataColumn("R1_Reddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_Reddito)
            dcR1_ImpEstCorr = New DataColumn("R1_ImpEstCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_ImpEstCorr)
            dcR1_ImpEstPrec = New DataColumn("R1_ImpEstPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_ImpEstPrec)
            dcR1_UtiDistr = New DataColumn("R1_UtiDistr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_UtiDistr)
            dcR1_Imposta = New DataColumn("R1_Imposta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_Imposta)
            dcR1_QuaRif = New DataColumn("R1_QuaRif", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR1_QuaRif)
            dcR2_CodFisCont = New DataColumn("R2_CodFisCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR2_CodFisCont.MaxLength = 16
            MyBase.Columns.Add(dcR2_CodFisCont)
            dcR2_Denom1 = New DataColumn("R2_Denom1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR2_Denom1.MaxLength = 50
            MyBase.Columns.Add(dcR2_Denom1)
            dcR2_SoggNoRes = New DataColumn("R2_SoggNoRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR2_SoggNoRes.MaxLength = 1
            MyBase.Columns.Add(dcR2_SoggNoRes)
            dcR2_Reddito = New DataColumn("R2_Reddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_Reddito)
            dcR2_ImpEstCorr = New DataColumn("R2_ImpEstCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_ImpEstCorr)
            dcR2_ImpEstPrec = New DataColumn("R2_ImpEstPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_ImpEstPrec)
            dcR2_UtiDistr = New DataColumn("R2_UtiDistr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_UtiDistr)
            dcR2_Imposta = New DataColumn("R2_Imposta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_Imposta)
            dcR2_QuaRif = New DataColumn("R2_QuaRif", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR2_QuaRif)
            dcR3_CodFisCont = New DataColumn("R3_CodFisCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR3_CodFisCont.MaxLength = 16
            MyBase.Columns.Add(dcR3_CodFisCont)
            dcR3_Denom1 = New DataColumn("R3_Denom1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR3_Denom1.MaxLength = 50
            MyBase.Columns.Add(dcR3_Denom1)
            dcR3_SoggNoRes = New DataColumn("R3_SoggNoRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR3_SoggNoRes.MaxLength = 1
            MyBase.Columns.Add(dcR3_SoggNoRes)
            dcR3_Reddito = New DataColumn("R3_Reddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_Reddito)
            dcR3_ImpEstCorr = New DataColumn("R3_ImpEstCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_ImpEstCorr)
            dcR3_ImpEstPrec = New DataColumn("R3_ImpEstPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_ImpEstPrec)
            dcR3_UtiDistr = New DataColumn("R3_UtiDistr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_UtiDistr)
            dcR3_Imposta = New DataColumn("R3_Imposta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_Imposta)
            dcR3_QuaRif = New DataColumn("R3_QuaRif", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR3_QuaRif)
            dcR4_CodFisCont = New DataColumn("R4_CodFisCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR4_CodFisCont.MaxLength = 16
            MyBase.Columns.Add(dcR4_CodFisCont)
            dcR4_Denom1 = New DataColumn("R4_Denom1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR4_Denom1.MaxLength = 50
            MyBase.Columns.Add(dcR4_Denom1)
            dcR4_SoggNoRes = New DataColumn("R4_SoggNoRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcR4_SoggNoRes.MaxLength = 1
            MyBase.Columns.Add(dcR4_SoggNoRes)
            dcR4_Reddito = New DataColumn("R4_Reddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_Reddito)
            dcR4_ImpEstCorr = New DataColumn("R4_ImpEstCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_ImpEstCorr)
            dcR4_ImpEstPrec = New DataColumn("R4_ImpEstPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_ImpEstPrec)
            dcR4_UtiDistr = New DataColumn("R4_UtiDistr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_UtiDistr)
            dcR4_Imposta = New DataColumn("R4_Imposta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_Imposta)
            dcR4_QuaRif = New DataColumn("R4_QuaRif", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcR4_QuaRif)
            ' ReddMinRidTOT is stored, not computed from the RF, RG and RH columns.
            dcReddMinRidRF = New DataColumn("ReddMinRidRF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddMinRidRF)
            dcReddMinRidRG = New DataColumn("ReddMinRidRG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddMinRidRG)
            dcReddMinRidRH = New DataColumn("ReddMinRidRH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddMinRidRH)
            dcReddMinRidTOT = New DataColumn("ReddMinRidTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddMinRidTOT)
            ' The _Ires copies of the N14 columns follow the same order as the base columns.
            dcN14DaRGPerd_Ires = New DataColumn("N14DaRGPerd_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRGPerd_Ires)
            dcN14DaRFPerd_Ires = New DataColumn("N14DaRFPerd_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRFPerd_Ires)
            dcN14DaRFPerdIll_Ires = New DataColumn("N14DaRFPerdIll_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRFPerdIll_Ires)
            dcN14DaRD15Perd_Ires = New DataColumn("N14DaRD15Perd_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRD15Perd_Ires)
            dcN14DaRF64Perd_Ires = New DataColumn("N14DaRF64Perd_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRF64Perd_Ires)
            dcN14DaRG32Perd_Ires = New DataColumn("N14DaRG32Perd_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRG32Perd_Ires)
            dcN14DaRH10Perd_Ires = New DataColumn("N14DaRH10Perd_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DaRH10Perd_Ires)
            dcN14DiPeriodo_Ires = New DataColumn("N14DiPeriodo_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14DiPeriodo_Ires)
            dcN14Piena_Ires = New DataColumn("N14Piena_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14Piena_Ires)
            dcN14LavAut_Ires = New DataColumn("N14LavAut_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN14LavAut_Ires)
            ' Only four S45 columns have _Ires counterparts, and two of them, S45ReddImpr and
            ' S45RendUt, have no plain column with the same base name.
            dcS45ReddImpr_Ires = New DataColumn("S45ReddImpr_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45ReddImpr_Ires)
            dcS45RendUt_Ires = New DataColumn("S45RendUt_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45RendUt_Ires)
            dcS45EccCreIrap_Ires = New DataColumn("S45EccCreIrap_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45EccCreIrap_Ires)
            dcS45EccAttr_Ires = New DataColumn("S45EccAttr_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45EccAttr_Ires)
            ' The _Ires ACE columns repeat the J, F, G, H, D order of the base columns.
            dcRJ_DedACE_Ires = New DataColumn("RJ_DedACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRJ_DedACE_Ires)
            dcRF_DedACE_Ires = New DataColumn("RF_DedACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRF_DedACE_Ires)
            dcRG_DedACE_Ires = New DataColumn("RG_DedACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRG_DedACE_Ires)
            dcRH_DedACE_Ires = New DataColumn("RH_DedACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRH_DedACE_Ires)
            dcRD_DedACE_Ires = New DataColumn("RD_DedACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRD_DedACE_Ires)
            dcRJ_ACE_Ires = New DataColumn("RJ_ACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRJ_ACE_Ires)
            dcRF_ACE_Ires = New DataColumn("RF_ACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRF_ACE_Ires)
            dcRG_ACE_Ires = New DataColumn("RG_ACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRG_ACE_Ires)
            dcRH_ACE_Ires = New DataColumn("RH_ACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRH_ACE_Ires)
            dcRD_ACE_Ires = New DataColumn("RD_ACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRD_ACE_Ires)
            dcTotUtil_Ires = New DataColumn("TotUtil_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotUtil_Ires)
            dcResiduo_ACE_Ires = New DataColumn("Residuo_ACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcResiduo_ACE_Ires)
            ' S11_Provenienza is Int16.
            dcS11_Provenienza = New DataColumn("S11_Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS11_Provenienza)
            ' N1NoAde_Ires and N2NoAde_Ires come before their base columns, which are added near
            ' the end of the list.
            dcN1NoAde_Ires = New DataColumn("N1NoAde_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1NoAde_Ires)
            dcN2NoAde_Ires = New DataColumn("N2NoAde_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2NoAde_Ires)
            dcN8DaRH = New DataColumn("N8DaRH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8DaRH)
            dcS41TotRitRG = New DataColumn("S41TotRitRG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS41TotRitRG)
            dcS41TotRitRD = New DataColumn("S41TotRitRD", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS41TotRitRD)
            ' N1DaRF, N2DaRG and N5DaRD are stored amounts separate from the N1, N2 and N5 groups
            ' above.
            dcN1DaRF = New DataColumn("N1DaRF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1DaRF)
            dcN2DaRG = New DataColumn("N2DaRG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2DaRG)
            dcN5DaRD = New DataColumn("N5DaRD", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN5DaRD)
            dcN21_Ires = New DataColumn("N21_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN21_Ires)
            dcRF_Z_Ires = New DataColumn("RF_Z_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRF_Z_Ires)
            dcRG_Z_Ires = New DataColumn("RG_Z_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRG_Z_Ires)
            dcRH11_Z_Ires = New DataColumn("RH11_Z_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRH11_Z_Ires)
            dcN8DaRH_Ires = New DataColumn("N8DaRH_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN8DaRH_Ires)
            ' These Calc columns are Int16 values kept beside the N13 and N14 amounts they are
            ' named after.
            dcCalcN13 = New DataColumn("CalcN13", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN13)
            dcCalcN14DiPeriodo = New DataColumn("CalcN14DiPeriodo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN14DiPeriodo)
            dcCalcN14Piena = New DataColumn("CalcN14Piena", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN14Piena)
            dcCalcN14LavAut = New DataColumn("CalcN14LavAut", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN14LavAut)
            ' A second set of N19 and N20 pairs with the _2 suffix, using the same
            ' text-then-amount layout.
            dcN19c1_2 = New DataColumn("N19c1_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN19c1_2.MaxLength = 8
            MyBase.Columns.Add(dcN19c1_2)
            dcN19c2_2 = New DataColumn("N19c2_2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN19c2_2)
            dcN19c3_2 = New DataColumn("N19c3_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN19c3_2.MaxLength = 8
            MyBase.Columns.Add(dcN19c3_2)
            dcN19c4_2 = New DataColumn("N19c4_2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN19c4_2)
            dcN19c5_2 = New DataColumn("N19c5_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN19c5_2.MaxLength = 8
            MyBase.Columns.Add(dcN19c5_2)
            dcN19c6_2 = New DataColumn("N19c6_2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN19c6_2)
            dcN20c1_2 = New DataColumn("N20c1_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN20c1_2.MaxLength = 8
            MyBase.Columns.Add(dcN20c1_2)
            dcN20c2_2 = New DataColumn("N20c2_2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN20c2_2)
            dcN20c3_2 = New DataColumn("N20c3_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN20c3_2.MaxLength = 8
            MyBase.Columns.Add(dcN20c3_2)
            dcN20c4_2 = New DataColumn("N20c4_2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN20c4_2)
            dcN20c5_2 = New DataColumn("N20c5_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcN20c5_2.MaxLength = 8
            MyBase.Columns.Add(dcN20c5_2)
            dcN20c6_2 = New DataColumn("N20c6_2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN20c6_2)
            ' The Tra set repeats 30 base names with a Tra suffix. The Man set that follows uses
            ' the same 30 names in the same order.
            dcN16SommeTra = New DataColumn("N16SommeTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16SommeTra)
            dcN16ContrTra = New DataColumn("N16ContrTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16ContrTra)
            dcN16IndenTra = New DataColumn("N16IndenTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16IndenTra)
            dcN16EnasarcoTra = New DataColumn("N16EnasarcoTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16EnasarcoTra)
            dcN16c1Tra = New DataColumn("N16c1Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16c1Tra)
            dcN17MutuiAgrTra = New DataColumn("N17MutuiAgrTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiAgrTra)
            dcN17MutuiAgrNewTra = New DataColumn("N17MutuiAgrNewTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiAgrNewTra)
            dcN17MutuiImmTra = New DataColumn("N17MutuiImmTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiImmTra)
            dcN17MutuiManTra = New DataColumn("N17MutuiManTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiManTra)
            dcN17SpeseTra = New DataColumn("N17SpeseTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17SpeseTra)
            dcN17ErogStudioTra = New DataColumn("N17ErogStudioTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogStudioTra)
            dcN17ErogSpettTra = New DataColumn("N17ErogSpettTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogSpettTra)
            dcN17ErogMusicTra = New DataColumn("N17ErogMusicTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogMusicTra)
            dcN17ErogSoccTra = New DataColumn("N17ErogSoccTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogSoccTra)
            dcN17ErogVeneziaTra = New DataColumn("N17ErogVeneziaTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogVeneziaTra)
            dcN17ErogCalamStraTra = New DataColumn("N17ErogCalamStraTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogCalamStraTra)
            dcN17AltriOneriTra = New DataColumn("N17AltriOneriTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17AltriOneriTra)
            dcN17c10Tra = New DataColumn("N17c10Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c10Tra)
            dcN17c20Tra = New DataColumn("N17c20Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c20Tra)
            dcN17c21Tra = New DataColumn("N17c21Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c21Tra)
            dcN17c22Tra = New DataColumn("N17c22Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c22Tra)
            dcN17c23Tra = New DataColumn("N17c23Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c23Tra)
            dcN17c26Tra = New DataColumn("N17c26Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c26Tra)
            dcN17ErogONLUSTra = New DataColumn("N17ErogONLUSTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogONLUSTra)
            dcN17ErogOVTra = New DataColumn("N17ErogOVTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogOVTra)
            dcN18c7Tra = New DataColumn("N18c7Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c7Tra)
            dcN23Tra = New DataColumn("N23Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN23Tra)
            dcN24Tra = New DataColumn("N24Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN24Tra)
            dcN25Tra = New DataColumn("N25Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN25Tra)
            dcProvNolImbarTra = New DataColumn("ProvNolImbarTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvNolImbarTra)
            ' The Man columns line up one to one with the Tra columns above. Adding a column to
            ' one set without the other breaks that pairing.
            dcN16SommeMan = New DataColumn("N16SommeMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16SommeMan)
            dcN16ContrMan = New DataColumn("N16ContrMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16ContrMan)
            dcN16IndenMan = New DataColumn("N16IndenMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16IndenMan)
            dcN16EnasarcoMan = New DataColumn("N16EnasarcoMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16EnasarcoMan)
            dcN16c1Man = New DataColumn("N16c1Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN16c1Man)
            dcN17MutuiAgrMan = New DataColumn("N17MutuiAgrMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiAgrMan)
            dcN17MutuiAgrNewMan = New DataColumn("N17MutuiAgrNewMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiAgrNewMan)
            dcN17MutuiImmMan = New DataColumn("N17MutuiImmMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiImmMan)
            dcN17MutuiManMan = New DataColumn("N17MutuiManMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17MutuiManMan)
            dcN17SpeseMan = New DataColumn("N17SpeseMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17SpeseMan)
            dcN17ErogStudioMan = New DataColumn("N17ErogStudioMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogStudioMan)
            dcN17ErogSpettMan = New DataColumn("N17ErogSpettMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogSpettMan)
            dcN17ErogMusicMan = New DataColumn("N17ErogMusicMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogMusicMan)
            dcN17ErogSoccMan = New DataColumn("N17ErogSoccMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogSoccMan)
            dcN17ErogVeneziaMan = New DataColumn("N17ErogVeneziaMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogVeneziaMan)
            dcN17ErogCalamStraMan = New DataColumn("N17ErogCalamStraMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogCalamStraMan)
            dcN17AltriOneriMan = New DataColumn("N17AltriOneriMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17AltriOneriMan)
            dcN17c10Man = New DataColumn("N17c10Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c10Man)
            dcN17c20Man = New DataColumn("N17c20Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c20Man)
            dcN17c21Man = New DataColumn("N17c21Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c21Man)
            dcN17c22Man = New DataColumn("N17c22Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c22Man)
            dcN17c23Man = New DataColumn("N17c23Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c23Man)
            dcN17c26Man = New DataColumn("N17c26Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17c26Man)
            dcN17ErogONLUSMan = New DataColumn("N17ErogONLUSMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogONLUSMan)
            dcN17ErogOVMan = New DataColumn("N17ErogOVMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogOVMan)
            dcN18c7Man = New DataColumn("N18c7Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN18c7Man)
            dcN23Man = New DataColumn("N23Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN23Man)
            dcN24Man = New DataColumn("N24Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN24Man)
            dcN25Man = New DataColumn("N25Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN25Man)
            dcProvNolImbarMan = New DataColumn("ProvNolImbarMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvNolImbarMan)
            ' These columns use TR rather than Tra.
            dcN22c1TR = New DataColumn("N22c1TR", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN22c1TR)
            dcN22c2TR = New DataColumn("N22c2TR", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN22c2TR)
            ' ProvNolImbarRF is a third column beside ProvNolImbarTra and ProvNolImbarMan.
            dcProvNolImbarRF = New DataColumn("ProvNolImbarRF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvNolImbarRF)
            ' The plain column is Perd_N14_IlliImp and the _Ires column is PerdN14IlliImp_Ires.
            ' The underscores differ, so the names cannot be built from one another.
            dcPerd_N14_IlliImp = New DataColumn("Perd_N14_IlliImp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerd_N14_IlliImp)
            dcPerdN14IlliImp_Ires = New DataColumn("PerdN14IlliImp_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPerdN14IlliImp_Ires)
            ' The _Acc flags are separate Int16 columns from the CalcN14 flags without the suffix.
            dcCalcN14DiPeriodo_Acc = New DataColumn("CalcN14DiPeriodo_Acc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN14DiPeriodo_Acc)
            dcCalcN14Piena_Acc = New DataColumn("CalcN14Piena_Acc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN14Piena_Acc)
            dcCalcN14LavAut_Acc = New DataColumn("CalcN14LavAut_Acc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcN14LavAut_Acc)
            dcCalcPerdRHDiCuiIll_Z = New DataColumn("CalcPerdRHDiCuiIll_Z", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcPerdRHDiCuiIll_Z)
            dcCalcPerdRH_Z = New DataColumn("CalcPerdRH_Z", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcPerdRH_Z)
            ' At most one character of text.
            dcForzaQuadroSocNoOp = New DataColumn("ForzaQuadroSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcForzaQuadroSocNoOp.MaxLength = 1
            MyBase.Columns.Add(dcForzaQuadroSocNoOp)
            ' S11_Impegno and S11_SoggNoObblComp are one-character text columns. The other S11
            ' columns are Int16.
            dcS11_Impegno = New DataColumn("S11_Impegno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcS11_Impegno.MaxLength = 1
            MyBase.Columns.Add(dcS11_Impegno)
            dcS11_SoggNoObblComp = New DataColumn("S11_SoggNoObblComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcS11_SoggNoObblComp.MaxLength = 1
            MyBase.Columns.Add(dcS11_SoggNoObblComp)
            dcS11_Esclusione = New DataColumn("S11_Esclusione", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS11_Esclusione)
            dcS11_CausaDisap = New DataColumn("S11_CausaDisap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS11_CausaDisap)
            dcS11_SocNonOp = New DataColumn("S11_SocNonOp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS11_SocNonOp)
            dcS11_Irap = New DataColumn("S11_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS11_Irap)
            dcS11_IVA = New DataColumn("S11_IVA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS11_IVA)
            dcS11_CasiPar = New DataColumn("S11_CasiPar", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS11_CasiPar)
            ' AnnoPrec3, AnnoPrec2 and AnnoPrec each have ten columns: an Int16 GG column followed
            ' by nine Int64 amounts in the same order.
            dcAnnoPrec3_GG = New DataColumn("AnnoPrec3_GG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_GG)
            dcAnnoPrec3_Beni = New DataColumn("AnnoPrec3_Beni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_Beni)
            dcAnnoPrec3_ImmA10 = New DataColumn("AnnoPrec3_ImmA10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_ImmA10)
            dcAnnoPrec3_ImmAb = New DataColumn("AnnoPrec3_ImmAb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_ImmAb)
            dcAnnoPrec3_Imm = New DataColumn("AnnoPrec3_Imm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_Imm)
            dcAnnoPrec3_Altre = New DataColumn("AnnoPrec3_Altre", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_Altre)
            dcAnnoPrec3_Ricavi = New DataColumn("AnnoPrec3_Ricavi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_Ricavi)
            dcAnnoPrec3_IncRim = New DataColumn("AnnoPrec3_IncRim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_IncRim)
            dcAnnoPrec3_Prov = New DataColumn("AnnoPrec3_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_Prov)
            dcAnnoPrec3_Comuni = New DataColumn("AnnoPrec3_Comuni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec3_Comuni)
            dcAnnoPrec2_GG = New DataColumn("AnnoPrec2_GG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_GG)
            dcAnnoPrec2_Beni = New DataColumn("AnnoPrec2_Beni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_Beni)
            dcAnnoPrec2_ImmA10 = New DataColumn("AnnoPrec2_ImmA10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_ImmA10)
            dcAnnoPrec2_ImmAb = New DataColumn("AnnoPrec2_ImmAb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_ImmAb)
            dcAnnoPrec2_Imm = New DataColumn("AnnoPrec2_Imm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_Imm)
            dcAnnoPrec2_Altre = New DataColumn("AnnoPrec2_Altre", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_Altre)
            dcAnnoPrec2_Ricavi = New DataColumn("AnnoPrec2_Ricavi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_Ricavi)
            dcAnnoPrec2_IncRim = New DataColumn("AnnoPrec2_IncRim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_IncRim)
            dcAnnoPrec2_Prov = New DataColumn("AnnoPrec2_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_Prov)
            dcAnnoPrec2_Comuni = New DataColumn("AnnoPrec2_Comuni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec2_Comuni)
            dcAnnoPrec_GG = New DataColumn("AnnoPrec_GG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_GG)
            dcAnnoPrec_Beni = New DataColumn("AnnoPrec_Beni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_Beni)
            dcAnnoPrec_ImmA10 = New DataColumn("AnnoPrec_ImmA10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_ImmA10)
            dcAnnoPrec_ImmAb = New DataColumn("AnnoPrec_ImmAb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_ImmAb)
            dcAnnoPrec_Imm = New DataColumn("AnnoPrec_Imm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_Imm)
            dcAnnoPrec_Altre = New DataColumn("AnnoPrec_Altre", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_Altre)
            dcAnnoPrec_Ricavi = New DataColumn("AnnoPrec_Ricavi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_Ricavi)
            dcAnnoPrec_IncRim = New DataColumn("AnnoPrec_IncRim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_IncRim)
            dcAnnoPrec_Prov = New DataColumn("AnnoPrec_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_Prov)
            dcAnnoPrec_Comuni = New DataColumn("AnnoPrec_Comuni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoPrec_Comuni)
            ' The Med columns repeat the nine amount names without a GG column. They are stored
            ' and are not computed from the three AnnoPrec blocks.
            dcMed_Beni = New DataColumn("Med_Beni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMed_Beni)
            dcMed_ImmA10 = New DataColumn("Med_ImmA10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMed_ImmA10)
            dcMed_ImmAb = New DataColumn("Med_ImmAb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMed_ImmAb)
            dcMed_Imm = New DataColumn("Med_Imm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMed_Imm)
            dcMed_Altre = New DataColumn("Med_Altre", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMed_Altre)
            dcMed_Ricavi = New DataColumn("Med_Ricavi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMed_Ricavi)
            dcMed_IncRim = New DataColumn("Med_IncRim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMed_IncRim)
            dcMed_Prov = New DataColumn("Med_Prov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMed_Prov)
            dcMed_Comuni = New DataColumn("Med_Comuni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMed_Comuni)
            ' S12 through S17 each have only c1 and c4. S18 has c2, c3 and c5.
            dcS12_c1 = New DataColumn("S12_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS12_c1)
            dcS12_c4 = New DataColumn("S12_c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS12_c4)
            dcS13_c1 = New DataColumn("S13_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS13_c1)
            dcS13_c4 = New DataColumn("S13_c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS13_c4)
            dcS14_c1 = New DataColumn("S14_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS14_c1)
            dcS14_c4 = New DataColumn("S14_c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS14_c4)
            dcS15_c1 = New DataColumn("S15_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS15_c1)
            dcS15_c4 = New DataColumn("S15_c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS15_c4)
            dcS16_c1 = New DataColumn("S16_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS16_c1)
            dcS16_c4 = New DataColumn("S16_c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS16_c4)
            dcS17_c1 = New DataColumn("S17_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS17_c1)
            dcS17_c4 = New DataColumn("S17_c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS17_c4)
            dcS18_c2 = New DataColumn("S18_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS18_c2)
            dcS18_c3 = New DataColumn("S18_c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS18_c3)
            dcS18_c5 = New DataColumn("S18_c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS18_c5)
            ' The prefix here is CalS19, without a c. This Int16 column sits next to S19_DaQuadri.
            dcCalS19_DaQuadri = New DataColumn("CalS19_DaQuadri", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalS19_DaQuadri)
            dcS19_DaQuadri = New DataColumn("S19_DaQuadri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_DaQuadri)
            dcS19_Man = New DataColumn("S19_Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_Man)
            dcS19_c1 = New DataColumn("S19_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_c1)
            dcS19_c2 = New DataColumn("S19_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_c2)
            dcS19_c3 = New DataColumn("S19_c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_c3)
            dcS19_c4 = New DataColumn("S19_c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_c4)
            dcS20 = New DataColumn("S20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS20)
            ' At most one character of text.
            dcSoggOp = New DataColumn("SoggOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSoggOp.MaxLength = 1
            MyBase.Columns.Add(dcSoggOp)
            dcN1NoAde = New DataColumn("N1NoAde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1NoAde)
            dcN2NoAde = New DataColumn("N2NoAde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2NoAde)
            ' The _Ires copies cover S18_c5, S19_c1 through S19_c4, and S20.
            dcS18_c5_Ires = New DataColumn("S18_c5_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS18_c5_Ires)
            dcS19_c1_Ires = New DataColumn("S19_c1_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_c1_Ires)
            dcS19_c2_Ires = New DataColumn("S19_c2_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_c2_Ires)
            dcS19_c3_Ires = New DataColumn("S19_c3_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_c3_Ires)
            dcS19_c4_Ires = New DataColumn("S19_c4_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS19_c4_Ires)
            dcS20_Ires = New DataColumn("S20_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS20_Ires)
            ' ImpSosDedExRF, ImpSosDedExTra and ImpSosDedExMan are three more columns beside
            ' ImpSosDedEx.
            dcImpSosDedExRF = New DataColumn("ImpSosDedExRF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSosDedExRF)
            dcImpSosDedExTra = New DataColumn("ImpSosDedExTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSosDedExTra)
            dcImpSosDedExMan = New DataColumn("ImpSosDedExMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSosDedExMan)
            dcN3DaRE = New DataColumn("N3DaRE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN3DaRE)
            dcN3DaRE_Ires = New DataColumn("N3DaRE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN3DaRE_Ires)
            ' N17ErogCalam is a different column from N17ErogCalamStraord, and each has bridator own
            ' Tra and Man counterparts.
            dcN17ErogCalam = New DataColumn("N17ErogCalam", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogCalam)
            dcN17ErogCalamTra = New DataColumn("N17ErogCalamTra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogCalamTra)
            dcN17ErogCalamMan = New DataColumn("N17ErogCalamMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN17ErogCalamMan)
            ' NumRighiS45 and NumRighiS45c15 are Int16.
            dcNumRighiS45 = New DataColumn("NumRighiS45", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiS45)
            ' The CI_Red columns run in the letter order E, F, G, D.
            dcCI_RedE = New DataColumn("CI_RedE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCI_RedE)
            dcCI_RedF = New DataColumn("CI_RedF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCI_RedF)
            dcCI_RedG = New DataColumn("CI_RedG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCI_RedG)
            dcCI_RedD = New DataColumn("CI_RedD", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCI_RedD)
            dcReddImmEsIVIE = New DataColumn("ReddImmEsIVIE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddImmEsIVIE)
            dcS124DetrTotStartUpc3 = New DataColumn("S124DetrTotStartUpc3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS124DetrTotStartUpc3)
            dcS124DetrTotPMc4 = New DataColumn("S124DetrTotPMc4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS124DetrTotPMc4)
            ' ImpDaPDS is Int16.
            dcImpDaPDS = New DataColumn("ImpDaPDS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpDaPDS)
            dcNumRighiS45c15 = New DataColumn("NumRighiS45c15", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiS45c15)
            dcS45RecACEInn_Tot = New DataColumn("S45RecACEInn_Tot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45RecACEInn_Tot)
            dcN26DiCui30Tra = New DataColumn("N26DiCui30Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26DiCui30Tra)
            dcN26DiCui60Tra = New DataColumn("N26DiCui60Tra", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN26DiCui60Tra)
            dcReddImmEsSeq = New DataColumn("ReddImmEsSeq", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddImmEsSeq)
            ' At most three characters. Sys_NumArc is the third column of the unique constraint
            ' but carries no PK marker, and as a primary-key column it cannot hold DBNull.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            'dcSys_Identity
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, System.Data.MappingType.Element)
            ' Together with AutoIncrement, this means every row added through the table gets a
            ' number and never holds DBNull here.
            dcSys_Identity.AllowDBNull = False
            ' New rows created through this table receive the next number automatically. With seed
            ' 1 and step 1, the sequence runs 1, 2, 3 and so on. AutoIncrement does not imply
            ' uniqueness, and Sys_Identity is not part of the unique constraint, so a value
            ' assigned explicitly is not checked against other rows. Int32 caps the sequence at
            ' 2,147,483,647.
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            'dcSys_NumDic
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic refuses DBNull but has neither a DefaultValue nor AutoIncrement. Every
            ' row must therefore have it set before it is added to the table, or the add fails
            ' with a NoNullAllowedException.
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' The third argument True makes this constraint the table's primary key, on
            ' ChiavePadre, ChiaveCustom and Sys_NumArc together. Once it is the primary key, the
            ' three columns stop accepting DBNull, although an empty string is still a value.
            ' Uniqueness covers the whole triple, not each column alone. For example, ("A001",
            ' "X01", "001") and ("A001", "X01", "002") can both be stored, but adding the first
            ' triple a second time raises a ConstraintException while EnforceConstraints is on.
            ' String comparison follows the table's CaseSensitive setting. A table holds only one
            ' primary key, and constraint names must be unique in bridator collection, so a second
            ' primary-key constraint, or another constraint named Uqc750_027, fails when added.
            ' The constraint can only be built after all three columns are in the table, which is
            ' why it comes last.
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_027", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

        End Sub

#End Region

    End Class

End Class

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


#Region "generated property accessor"
        ''' <summary>
        ''' Each accessor returns the column object held in bridator backing field, not a copy, so a
        ''' change a caller makes to it (expression, default value, nullability) applies to the
        ''' whole table and is seen by every other caller. The properties are read-only so that
        ''' no caller can swap in a different column.
        ''' </summary>
        Public ReadOnly Property N16c2Column() As DataColumn
            Get
                Return Me.dcN16c2
            End Get
        End Property
        Public ReadOnly Property N17MutuiAgrColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgr
            End Get
        End Property
        Public ReadOnly Property N17MutuiAgrNewColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrNew
            End Get
        End Property
        Public ReadOnly Property N17MutuiImmColumn() As DataColumn
            Get
                Return Me.dcN17MutuiImm
            End Get
        End Property
        Public ReadOnly Property N17MutuiManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiMan
            End Get
        End Property
        Public ReadOnly Property N17SpeseColumn() As DataColumn
            Get
                Return Me.dcN17Spese
            End Get
        End Property
        Public ReadOnly Property N17ErogStudioColumn() As DataColumn
            Get
                Return Me.dcN17ErogStudio
            End Get
        End Property
        Public ReadOnly Property N17ErogSpettColumn() As DataColumn
            Get
                Return Me.dcN17ErogSpett
            End Get
        End Property
        Public ReadOnly Property N17ErogMusicColumn() As DataColumn
            Get
                Return Me.dcN17ErogMusic
            End Get
        End Property
        Public ReadOnly Property N17ErogSoccColumn() As DataColumn
            Get
                Return Me.dcN17ErogSocc
            End Get
        End Property
        Public ReadOnly Property N17ErogVeneziaColumn() As DataColumn
            Get
                Return Me.dcN17ErogVenezia
            End Get
        End Property
        Public ReadOnly Property N17ErogCalamStraordColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamStraord
            End Get
        End Property
        Public ReadOnly Property N17AltriOneriColumn() As DataColumn
            Get
                Return Me.dcN17AltriOneri
            End Get
        End Property
        Public ReadOnly Property N17VerdeColumn() As DataColumn
            Get
                Return Me.dcN17Verde
            End Get
        End Property
        Public ReadOnly Property N17VerdeCondColumn() As DataColumn
            Get
                Return Me.dcN17VerdeCond
            End Get
        End Property
        Public ReadOnly Property N17ErogONLUSColumn() As DataColumn
            Get
                Return Me.dcN17ErogONLUS
            End Get
        End Property
        Public ReadOnly Property N17ErogOVColumn() As DataColumn
            Get
                Return Me.dcN17ErogOV
            End Get
        End Property
        Public ReadOnly Property N17c1Column() As DataColumn
            Get
                Return Me.dcN17c1
            End Get
        End Property
        Public ReadOnly Property N17c2Column() As DataColumn
            Get
                Return Me.dcN17c2
            End Get
        End Property
        Public ReadOnly Property N17c3Column() As DataColumn
            Get
                Return Me.dcN17c3
            End Get
        End Property
        Public ReadOnly Property N17c4Column() As DataColumn
            Get
                Return Me.dcN17c4
            End Get
        End Property
        Public ReadOnly Property N17c5Column() As DataColumn
            Get
                Return Me.dcN17c5
            End Get
        End Property
        Public ReadOnly Property N17c6Column() As DataColumn
            Get
                Return Me.dcN17c6
            End Get
        End Property
        Public ReadOnly Property N17c7Column() As DataColumn
            Get
                Return Me.dcN17c7
            End Get
        End Property
        Public ReadOnly Property N17c8Column() As DataColumn
            Get
                Return Me.dcN17c8
            End Get
        End Property
        Public ReadOnly Property N17c9Column() As DataColumn
            Get
                Return Me.dcN17c9
            End Get
        End Property
        Public ReadOnly Property N17c10Column() As DataColumn
            Get
                Return Me.dcN17c10
            End Get
        End Property
        Public ReadOnly Property N17c11Column() As DataColumn
            Get
                Return Me.dcN17c11
            End Get
        End Property
        Public ReadOnly Property N17c12Column() As DataColumn
            Get
                Return Me.dcN17c12
            End Get
        End Property
        Public ReadOnly Property N17c13Column() As DataColumn
            Get
                Return Me.dcN17c13
            End Get
        End Property
        Public ReadOnly Property N17c14Column() As DataColumn
            Get
                Return Me.dcN17c14
            End Get
        End Property
        Public ReadOnly Property N17c15Column() As DataColumn
            Get
                Return Me.dcN17c15
            End Get
        End Property
        Public ReadOnly Property N17c16Column() As DataColumn
            Get
                Return Me.dcN17c16
            End Get
        End Property
        Public ReadOnly Property N17c17Column() As DataColumn
            Get
                Return Me.dcN17c17
            End Get
        End Property
        Public ReadOnly Property N17c18Column() As DataColumn
            Get
                Return Me.dcN17c18
            End Get
        End Property
        Public ReadOnly Property N17c19Column() As DataColumn
            Get
                Return Me.dcN17c19
            End Get
        End Property
        ''' <summary>
        ''' This column sits between N17c19 and N17c20 but is a column of bridator own. Reading it by
        ''' position instead of through this property would shift every later N17 index by one.
        ''' </summary>
        Public ReadOnly Property NumModRN17_11_19AColumn() As DataColumn
            Get
                Return Me.dcNumModRN17_11_19A
            End Get
        End Property
        Public ReadOnly Property N17c20Column() As DataColumn
            Get
                Return Me.dcN17c20
            End Get
        End Property
        Public ReadOnly Property N17c21Column() As DataColumn
            Get
                Return Me.dcN17c21
            End Get
        End Property
        Public ReadOnly Property N17c22Column() As DataColumn
            Get
                Return Me.dcN17c22
            End Get
        End Property
        Public ReadOnly Property N17c23Column() As DataColumn
            Get
                Return Me.dcN17c23
            End Get
        End Property
        Public ReadOnly Property N17c24Column() As DataColumn
            Get
                Return Me.dcN17c24
            End Get
        End Property
        ''' <summary>
        ''' This one is also interleaved in the N17 sequence, between N17c24 and N17c25. Keep it
        ''' in place when adding or reordering neighbouring accessors.
        ''' </summary>
        Public ReadOnly Property NumModRN17_24_24CColumn() As DataColumn
            Get
                Return Me.dcNumModRN17_24_24C
            End Get
        End Property
        Public ReadOnly Property N17c25Column() As DataColumn
            Get
                Return Me.dcN17c25
            End Get
        End Property
        Public ReadOnly Property N17c26Column() As DataColumn
            Get
                Return Me.dcN17c26
            End Get
        End Property
        Public ReadOnly Property N17c27Column() As DataColumn
            Get
                Return Me.dcN17c27
            End Get
        End Property
        Public ReadOnly Property N17c28Column() As DataColumn
            Get
                Return Me.dcN17c28
            End Get
        End Property
        Public ReadOnly Property N17c29Column() As DataColumn
            Get
                Return Me.dcN17c29
            End Get
        End Property
        Public ReadOnly Property N17c30Column() As DataColumn
            Get
                Return Me.dcN17c30
            End Get
        End Property
        Public ReadOnly Property N17c31Column() As DataColumn
            Get
                Return Me.dcN17c31
            End Get
        End Property
        Public ReadOnly Property N17c32Column() As DataColumn
            Get
                Return Me.dcN17c32
            End Get
        End Property
        Public ReadOnly Property N17c33Column() As DataColumn
            Get
                Return Me.dcN17c33
            End Get
        End Property
        Public ReadOnly Property N17c34Column() As DataColumn
            Get
                Return Me.dcN17c34
            End Get
        End Property
        Public ReadOnly Property N17c35Column() As DataColumn
            Get
                Return Me.dcN17c35
            End Get
        End Property
        ''' <summary>
        ''' This one is also interleaved, after N17c35 and before N17c36. Like the other NumMod
        ''' columns it is separate from the numbered cN17 fields.
        ''' </summary>
        Public ReadOnly Property NumModRN17_33_35AColumn() As DataColumn
            Get
                Return Me.dcNumModRN17_33_35A
            End Get
        End Property
        Public ReadOnly Property N17c36Column() As DataColumn
            Get
                Return Me.dcN17c36
            End Get
        End Property
        Public ReadOnly Property N17c37Column() As DataColumn
            Get
                Return Me.dcN17c37
            End Get
        End Property
        Public ReadOnly Property N17c38Column() As DataColumn
            Get
                Return Me.dcN17c38
            End Get
        End Property
        Public ReadOnly Property N17c39Column() As DataColumn
            Get
                Return Me.dcN17c39
            End Get
        End Property
        Public ReadOnly Property N17c40Column() As DataColumn
            Get
                Return Me.dcN17c40
            End Get
        End Property
        Public ReadOnly Property N17c41Column() As DataColumn
            Get
                Return Me.dcN17c41
            End Get
        End Property
        Public ReadOnly Property N17c42Column() As DataColumn
            Get
                Return Me.dcN17c42
            End Get
        End Property
        Public ReadOnly Property N17c43Column() As DataColumn
            Get
                Return Me.dcN17c43
            End Get
        End Property
        Public ReadOnly Property N19c1Column() As DataColumn
            Get
                Return Me.dcN19c1
            End Get
        End Property
        Public ReadOnly Property N19c2Column() As DataColumn
            Get
                Return Me.dcN19c2
            End Get
        End Property
        Public ReadOnly Property N19c3Column() As DataColumn
            Get
                Return Me.dcN19c3
            End Get
        End Property
        Public ReadOnly Property N19c4Column() As DataColumn
            Get
                Return Me.dcN19c4
            End Get
        End Property
        Public ReadOnly Property N19c5Column() As DataColumn
            Get
                Return Me.dcN19c5
            End Get
        End Property
        Public ReadOnly Property N19c6Column() As DataColumn
            Get
                Return Me.dcN19c6
            End Get
        End Property
        Public ReadOnly Property N20c1Column() As DataColumn
            Get
                Return Me.dcN20c1
            End Get
        End Property
        Public ReadOnly Property N20c2Column() As DataColumn
            Get
                Return Me.dcN20c2
            End Get
        End Property
        Public ReadOnly Property N20c3Column() As DataColumn
            Get
                Return Me.dcN20c3
            End Get
        End Property
        Public ReadOnly Property N20c4Column() As DataColumn
            Get
                Return Me.dcN20c4
            End Get
        End Property
        Public ReadOnly Property N20c5Column() As DataColumn
            Get
                Return Me.dcN20c5
            End Get
        End Property
        Public ReadOnly Property N20c6Column() As DataColumn
            Get
                Return Me.dcN20c6
            End Get
        End Property
        Public ReadOnly Property N21Column() As DataColumn
            Get
                Return Me.dcN21
            End Get
        End Property
        Public ReadOnly Property N21c2Column() As DataColumn
            Get
                Return Me.dcN21c2
            End Get
        End Property
        Public ReadOnly Property N23Column() As DataColumn
            Get
                Return Me.dcN23
            End Get
        End Property
        Public ReadOnly Property N24Column() As DataColumn
            Get
                Return Me.dcN24
            End Get
        End Property
        Public ReadOnly Property N25Column() As DataColumn
            Get
                Return Me.dcN25
            End Get
        End Property
        Public ReadOnly Property N26c1Column() As DataColumn
            Get
                Return Me.dcN26c1
            End Get
        End Property
        Public ReadOnly Property N26c2Column() As DataColumn
            Get
                Return Me.dcN26c2
            End Get
        End Property
        Public ReadOnly Property N26c3Column() As DataColumn
            Get
                Return Me.dcN26c3
            End Get
        End Property
        ''' <summary>
        ''' N26c4_DaSP, N26c4_Altri and N26c4 are three distinct columns. Nothing in these
        ''' accessors keeps N26c4 in step with the other two. Any relation between them is kept
        ''' wherever the values are written.
        ''' </summary>
        Public ReadOnly Property N26c4_DaSPColumn() As DataColumn
            Get
                Return Me.dcN26c4_DaSP
            End Get
        End Property
        Public ReadOnly Property N26c4_AltriColumn() As DataColumn
            Get
                Return Me.dcN26c4_Altri
            End Get
        End Property
        Public ReadOnly Property N26c4Column() As DataColumn
            Get
                Return Me.dcN26c4
            End Get
        End Property
        Public ReadOnly Property N26c5Column() As DataColumn
            Get
                Return Me.dcN26c5
            End Get
        End Property
        ''' <summary>
        ''' N26DiCui60 and N26DiCui30 are separate columns from the numbered N26 entries.
        ''' Writing one does not update the others.
        ''' </summary>
        Public ReadOnly Property N26DiCui60Column() As DataColumn
            Get
                Return Me.dcN26DiCui60
            End Get
        End Property
        Public ReadOnly Property N26DiCui30Column() As DataColumn
            Get
                Return Me.dcN26DiCui30
            End Get
        End Property
        Public ReadOnly Property N26c6Column() As DataColumn
            Get
                Return Me.dcN26c6
            End Get
        End Property
        Public ReadOnly Property N26c7Column() As DataColumn
            Get
                Return Me.dcN26c7
            End Get
        End Property
        Public ReadOnly Property NumRighiS41Column() As DataColumn
            Get
                Return Me.dcNumRighiS41
            End Get
        End Property
        Public ReadOnly Property S41TotRitColumn() As DataColumn
            Get
                Return Me.dcS41TotRit
            End Get
        End Property
        Public ReadOnly Property DedAceCredDaRestColumn() As DataColumn
            Get
                Return Me.dcDedAceCredDaRest
            End Get
        End Property
        Public ReadOnly Property DedAceSpettanteColumn() As DataColumn
            Get
                Return Me.dcDedAceSpettante
            End Get
        End Property
        Public ReadOnly Property DedAceResDichOldColumn() As DataColumn
            Get
                Return Me.dcDedAceResDichOld
            End Get
        End Property
        ''' <summary>
        ''' DedAceResPrecDich_F and DedAceResPrecDich are two different columns with two
        ''' different backing fields. Reading one in place of the other compiles without error.
        ''' </summary>
        Public ReadOnly Property DedAceResPrecDich_FColumn() As DataColumn
            Get
                Return Me.dcDedAceResPrecDich_F
            End Get
        End Property
        Public ReadOnly Property DedAceResPrecDichColumn() As DataColumn
            Get
                Return Me.dcDedAceResPrecDich
            End Get
        End Property
        Public ReadOnly Property DedAceRicevutoColumn() As DataColumn
            Get
                Return Me.dcDedAceRicevuto
            End Get
        End Property
        Public ReadOnly Property DedAceCompensatoColumn() As DataColumn
            Get
                Return Me.dcDedAceCompensato
            End Get
        End Property
        Public ReadOnly Property DedAceAttribuitoColumn() As DataColumn
            Get
                Return Me.dcDedAceAttribuito
            End Get
        End Property
        Public ReadOnly Property DedAceCedutoColumn() As DataColumn
            Get
                Return Me.dcDedAceCeduto
            End Get
        End Property
        Public ReadOnly Property DedAceRimborsoColumn() As DataColumn
            Get
                Return Me.dcDedAceRimborso
            End Get
        End Property
        Public ReadOnly Property DedAceTraspConsColumn() As DataColumn
            Get
                Return Me.dcDedAceTraspCons
            End Get
        End Property
        Public ReadOnly Property DedAceResiduoColumn() As DataColumn
            Get
                Return Me.dcDedAceResiduo
            End Get
        End Property
        Public ReadOnly Property DedAceRiversatoColumn() As DataColumn
            Get
                Return Me.dcDedAceRiversato
            End Get
        End Property
        Public ReadOnly Property S45IncrColumn() As DataColumn
            Get
                Return Me.dcS45Incr
            End Get
        End Property
        Public ReadOnly Property S45DecrColumn() As DataColumn
            Get
                Return Me.dcS45Decr
            End Get
        End Property
        Public ReadOnly Property S45RidColumn() As DataColumn
            Get
                Return Me.dcS45Rid
            End Get
        End Property
        Public ReadOnly Property S45DiffColumn() As DataColumn
            Get
                Return Me.dcS45Diff
            End Get
        End Property
        ''' <summary>
        ''' S45PatrNettoCalc and S45PatrNetto are separate columns. This table does not copy or
        ''' compare them, so code that needs them to agree must do that itself.
        ''' </summary>
        Public ReadOnly Property S45PatrNettoCalcColumn() As DataColumn
            Get
                Return Me.dcS45PatrNettoCalc
            End Get
        End Property
        Public ReadOnly Property S45PatrNettoColumn() As DataColumn
            Get
                Return Me.dcS45PatrNetto
            End Get
        End Property
        Public ReadOnly Property S45FlagColumn() As DataColumn
            Get
                Return Me.dcS45Flag
            End Get
        End Property
        Public ReadOnly Property S45GGColumn() As DataColumn
            Get
                Return Me.dcS45GG
            End Get
        End Property
        Public ReadOnly Property S45MinImpColumn() As DataColumn
            Get
                Return Me.dcS45MinImp
            End Get
        End Property
        Public ReadOnly Property S45RendColumn() As DataColumn
            Get
                Return Me.dcS45Rend
            End Get
        End Property
        Public ReadOnly Property S45DaRVColumn() As DataColumn
            Get
                Return Me.dcS45DaRV
            End Get
        End Property
        Public ReadOnly Property S45TotRendAttrColumn() As DataColumn
            Get
                Return Me.dcS45TotRendAttr
            End Get
        End Property
        Public ReadOnly Property S45RendTotColumn() As DataColumn
            Get
                Return Me.dcS45RendTot
            End Get
        End Property
        Public ReadOnly Property S45EccCreIrapColumn() As DataColumn
            Get
                Return Me.dcS45EccCreIrap
            End Get
        End Property
        Public ReadOnly Property S45EccAttrColumn() As DataColumn
            Get
                Return Me.dcS45EccAttr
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
        Public ReadOnly Property S46c1Column() As DataColumn
            Get
                Return Me.dcS46c1
            End Get
        End Property
        Public ReadOnly Property S46c2Column() As DataColumn
            Get
                Return Me.dcS46c2
            End Get
        End Property
        Public ReadOnly Property S46c3Column() As DataColumn
            Get
                Return Me.dcS46c3
            End Get
        End Property
        Public ReadOnly Property S46c4Column() As DataColumn
            Get
                Return Me.dcS46c4
            End Get
        End Property
        Public ReadOnly Property S46c5Column() As DataColumn
            Get
                Return Me.dcS46c5
            End Get
        End Property
        Public ReadOnly Property S46c6Column() As DataColumn
            Get
                Return Me.dcS46c6
            End Get
        End Property
        Public ReadOnly Property S46c7Column() As DataColumn
            Get
                Return Me.dcS46c7
            End Get
        End Property
        Public ReadOnly Property S46c8Column() As DataColumn
            Get
                Return Me.dcS46c8
            End Get
        End Property
        Public ReadOnly Property S46c9Column() As DataColumn
            Get
                Return Me.dcS46c9
            End Get
        End Property
        Public ReadOnly Property S46c10Column() As DataColumn
            Get
                Return Me.dcS46c10
            End Get
        End Property
        Public ReadOnly Property S46c11Column() As DataColumn
            Get
                Return Me.dcS46c11
            End Get
        End Property
        ''' <summary>
        ''' The DedACE and ACE columns below form parallel sets keyed by the same RJ, RF, RG, RH
        ''' and RD prefixes. A new prefix needs an accessor added in both sets, and in both
        ''' _Ires sets further down, to stay aligned.
        ''' </summary>
        Public ReadOnly Property RJ_DedACEColumn() As DataColumn
            Get
                Return Me.dcRJ_DedACE
            End Get
        End Property
        Public ReadOnly Property RF_DedACEColumn() As DataColumn
            Get
                Return Me.dcRF_DedACE
            End Get
        End Property
        Public ReadOnly Property RG_DedACEColumn() As DataColumn
            Get
                Return Me.dcRG_DedACE
            End Get
        End Property
        Public ReadOnly Property RH_DedACEColumn() As DataColumn
            Get
                Return Me.dcRH_DedACE
            End Get
        End Property
        Public ReadOnly Property RD_DedACEColumn() As DataColumn
            Get
                Return Me.dcRD_DedACE
            End Get
        End Property
        Public ReadOnly Property RJ_ACEColumn() As DataColumn
            Get
                Return Me.dcRJ_ACE
            End Get
        End Property
        Public ReadOnly Property RF_ACEColumn() As DataColumn
            Get
                Return Me.dcRF_ACE
            End Get
        End Property
        Public ReadOnly Property RG_ACEColumn() As DataColumn
            Get
                Return Me.dcRG_ACE
            End Get
        End Property
        Public ReadOnly Property RH_ACEColumn() As DataColumn
            Get
                Return Me.dcRH_ACE
            End Get
        End Property
        Public ReadOnly Property RD_ACEColumn() As DataColumn
            Get
                Return Me.dcRD_ACE
            End Get
        End Property
        ''' <summary>
        ''' TotUtil and Residuo_ACE close the set above, but this code only exposes them. Any
        ''' total or remainder is stored, not computed here.
        ''' </summary>
        Public ReadOnly Property TotUtilColumn() As DataColumn
            Get
                Return Me.dcTotUtil
            End Get
        End Property
        Public ReadOnly Property Residuo_ACEColumn() As DataColumn
            Get
                Return Me.dcResiduo_ACE
            End Get
        End Property
        Public ReadOnly Property NumModStartupColumn() As DataColumn
            Get
                Return Me.dcNumModStartup
            End Get
        End Property
        Public ReadOnly Property S124DetrTotStartUpColumn() As DataColumn
            Get
                Return Me.dcS124DetrTotStartUp
            End Get
        End Property
        Public ReadOnly Property S124DetrTotPMColumn() As DataColumn
            Get
                Return Me.dcS124DetrTotPM
            End Get
        End Property
        Public ReadOnly Property S124TotInvColumn() As DataColumn
            Get
                Return Me.dcS124TotInv
            End Get
        End Property
        Public ReadOnly Property S124Column() As DataColumn
            Get
                Return Me.dcS124
            End Get
        End Property
        Public ReadOnly Property RF_ZColumn() As DataColumn
            Get
                Return Me.dcRF_Z
            End Get
        End Property
        Public ReadOnly Property RG_ZColumn() As DataColumn
            Get
                Return Me.dcRG_Z
            End Get
        End Property
        Public ReadOnly Property DiCuiIll_ZColumn() As DataColumn
            Get
                Return Me.dcDiCuiIll_Z
            End Get
        End Property
        Public ReadOnly Property RH11_ZColumn() As DataColumn
            Get
                Return Me.dcRH11_Z
            End Get
        End Property
        Public ReadOnly Property NumModZoneFrancheColumn() As DataColumn
            Get
                Return Me.dcNumModZoneFranche
            End Get
        End Property
        Public ReadOnly Property ReddEsRF_ZColumn() As DataColumn
            Get
                Return Me.dcReddEsRF_Z
            End Get
        End Property
        Public ReadOnly Property ReddEsRG_ZColumn() As DataColumn
            Get
                Return Me.dcReddEsRG_Z
            End Get
        End Property
        Public ReadOnly Property ReddEsRH_ZColumn() As DataColumn
            Get
                Return Me.dcReddEsRH_Z
            End Get
        End Property
        Public ReadOnly Property ReddEsRE_ZColumn() As DataColumn
            Get
                Return Me.dcReddEsRE_Z
            End Get
        End Property
        Public ReadOnly Property PerdRF_ZColumn() As DataColumn
            Get
                Return Me.dcPerdRF_Z
            End Get
        End Property
        Public ReadOnly Property PerdRG_ZColumn() As DataColumn
            Get
                Return Me.dcPerdRG_Z
            End Get
        End Property
        Public ReadOnly Property PerdRH_ZColumn() As DataColumn
            Get
                Return Me.dcPerdRH_Z
            End Get
        End Property
        Public ReadOnly Property PerdREColumn() As DataColumn
            Get
                Return Me.dcPerdRE
            End Get
        End Property
        Public ReadOnly Property PerdRHDiCuiIll_ZColumn() As DataColumn
            Get
                Return Me.dcPerdRHDiCuiIll_Z
            End Get
        End Property
        Public ReadOnly Property S134TraspStradaColumn() As DataColumn
            Get
                Return Me.dcS134TraspStrada
            End Get
        End Property
        Public ReadOnly Property S134LimDedColumn() As DataColumn
            Get
                Return Me.dcS134LimDed
            End Get
        End Property
        Public ReadOnly Property S134TotDipColumn() As DataColumn
            Get
                Return Me.dcS134TotDip
            End Get
        End Property
        Public ReadOnly Property S134GGColumn() As DataColumn
            Get
                Return Me.dcS134GG
            End Get
        End Property
        Public ReadOnly Property S134LimMaxDedColumn() As DataColumn
            Get
                Return Me.dcS134LimMaxDed
            End Get
        End Property
        Public ReadOnly Property S134TotRedEsFruitoColumn() As DataColumn
            Get
                Return Me.dcS134TotRedEsFruito
            End Get
        End Property
        Public ReadOnly Property S134LimMaxDedResColumn() As DataColumn
            Get
                Return Me.dcS134LimMaxDedRes
            End Get
        End Property
        Public ReadOnly Property S411Column() As DataColumn
            Get
                Return Me.dcS411
            End Get
        End Property
        Public ReadOnly Property Calc_EsteroColumn() As DataColumn
            Get
                Return Me.dcCalc_Estero
            End Get
        End Property
        ''' <summary>
        ''' R1 to R4 are four fixed slots with the same seven fields each: Anno, CodEst, RedEst,
        ''' ImpEst, FigEst, ImpFig and QuaRifEst. Code that loops over slots must stop at 4,
        ''' because no R5 accessors exist.
        ''' </summary>
        Public ReadOnly Property R1_AnnoColumn() As DataColumn
            Get
                Return Me.dcR1_Anno
            End Get
        End Property
        Public ReadOnly Property R1_CodEstColumn() As DataColumn
            Get
                Return Me.dcR1_CodEst
            End Get
        End Property
        Public ReadOnly Property R1_RedEstColumn() As DataColumn
            Get
                Return Me.dcR1_RedEst
            End Get
        End Property
        Public ReadOnly Property R1_ImpEstColumn() As DataColumn
            Get
                Return Me.dcR1_ImpEst
            End Get
        End Property
        Public ReadOnly Property R1_FigEstColumn() As DataColumn
            Get
                Return Me.dcR1_FigEst
            End Get
        End Property
        Public ReadOnly Property R1_ImpFigColumn() As DataColumn
            Get
                Return Me.dcR1_ImpFig
            End Get
        End Property
        Public ReadOnly Property R1_QuaRifEstColumn() As DataColumn
            Get
                Return Me.dcR1_QuaRifEst
            End Get
        End Property
        Public ReadOnly Property R2_AnnoColumn() As DataColumn
            Get
                Return Me.dcR2_Anno
            End Get
        End Property
        Public ReadOnly Property R2_CodEstColumn() As DataColumn
            Get
                Return Me.dcR2_CodEst
            End Get
        End Property
        Public ReadOnly Property R2_RedEstColumn() As DataColumn
            Get
                Return Me.dcR2_RedEst
            End Get
        End Property
        Public ReadOnly Property R2_ImpEstColumn() As DataColumn
            Get
                Return Me.dcR2_ImpEst
            End Get
        End Property
        Public ReadOnly Property R2_FigEstColumn() As DataColumn
            Get
                Return Me.dcR2_FigEst
            End Get
        End Property
        Public ReadOnly Property R2_ImpFigColumn() As DataColumn
            Get
                Return Me.dcR2_ImpFig
            End Get
        End Property
        Public ReadOnly Property R2_QuaRifEstColumn() As DataColumn
            Get
                Return Me.dcR2_QuaRifEst
            End Get
        End Property
        Public ReadOnly Property R3_AnnoColumn() As DataColumn
            Get
                Return Me.dcR3_Anno
            End Get
        End Property
        Public ReadOnly Property R3_CodEstColumn() As DataColumn
            Get
                Return Me.dcR3_CodEst
            End Get
        End Property
        Public ReadOnly Property R3_RedEstColumn() As DataColumn
            Get
                Return Me.dcR3_RedEst
            End Get
        End Property
        Public ReadOnly Property R3_ImpEstColumn() As DataColumn
            Get
                Return Me.dcR3_ImpEst
            End Get
        End Property
        Public ReadOnly Property R3_FigEstColumn() As DataColumn
            Get
                Return Me.dcR3_FigEst
            End Get
        End Property
        Public ReadOnly Property R3_ImpFigColumn() As DataColumn
            Get
                Return Me.dcR3_ImpFig
            End Get
        End Property
        Public ReadOnly Property R3_QuaRifEstColumn() As DataColumn
            Get
                Return Me.dcR3_QuaRifEst
            End Get
        End Property
        Public ReadOnly Property R4_AnnoColumn() As DataColumn
            Get
                Return Me.dcR4_Anno
            End Get
        End Property
        Public ReadOnly Property R4_CodEstColumn() As DataColumn
            Get
                Return Me.dcR4_CodEst
            End Get
        End Property
        Public ReadOnly Property R4_RedEstColumn() As DataColumn
            Get
                Return Me.dcR4_RedEst
            End Get
        End Property
        Public ReadOnly Property R4_ImpEstColumn() As DataColumn
            Get
                Return Me.dcR4_ImpEst
            End Get
        End Property
        Public ReadOnly Property R4_FigEstColumn() As DataColumn
            Get
                Return Me.dcR4_FigEst
            End Get
        End Property
        Public ReadOnly Property R4_ImpFigColumn() As DataColumn
            Get
                Return Me.dcR4_ImpFig
            End Get
        End Property
        Public ReadOnly Property R4_QuaRifEstColumn() As DataColumn
            Get
                Return Me.dcR4_QuaRifEst
            End Get
        End Property
        ''' <summary>
        ''' These Tot columns are plain stored columns next to the R1 to R4 slots. Nothing in
        ''' this table derives them from the slots, so they can disagree if only the slots are
        ''' written.
        ''' </summary>
        Public ReadOnly Property TotRedEstColumn() As DataColumn
            Get
                Return Me.dcTotRedEst
            End Get
        End Property
        Public ReadOnly Property TotImpEstColumn() As DataColumn
            Get
                Return Me.dcTotImpEst
            End Get
        End Property
        Public ReadOnly Property TotFigEstColumn() As DataColumn
            Get
                Return Me.dcTotFigEst
            End Get
        End Property
        Public ReadOnly Property TotImpFigColumn() As DataColumn
            Get
                Return Me.dcTotImpFig
            End Get
        End Property
        Public ReadOnly Property RipRMColumn() As DataColumn
            Get
                Return Me.dcRipRM
            End Get
        End Property
        ''' <summary>
        ''' This is a second group of R1 to R4 slots with different fields (CodFisCont, Denom1,
        ''' SoggNoRes, Reddito, ImpEstCorr, ImpEstPrec, UtiDistr, Imposta, QuaRif). The names
        ''' share only the R prefix with the first group, and the two groups are separate
        ''' columns.
        ''' </summary>
        Public ReadOnly Property R1_CodFisContColumn() As DataColumn
            Get
                Return Me.dcR1_CodFisCont
            End Get
        End Property
        Public ReadOnly Property R1_Denom1Column() As DataColumn
            Get
                Return Me.dcR1_Denom1
            End Get
        End Property
        Public ReadOnly Property R1_SoggNoResColumn() As DataColumn
            Get
                Return Me.dcR1_SoggNoRes
            End Get
        End Property
        Public ReadOnly Property R1_RedditoColumn() As DataColumn
            Get
                Return Me.dcR1_Reddito
            End Get
        End Property
        Public ReadOnly Property R1_ImpEstCorrColumn() As DataColumn
            Get
                Return Me.dcR1_ImpEstCorr
            End Get
        End Property
        Public ReadOnly Property R1_ImpEstPrecColumn() As DataColumn
            Get
                Return Me.dcR1_ImpEstPrec
            End Get
        End Property
        Public ReadOnly Property R1_UtiDistrColumn() As DataColumn
            Get
                Return Me.dcR1_UtiDistr
            End Get
        End Property
        Public ReadOnly Property R1_ImpostaColumn() As DataColumn
            Get
                Return Me.dcR1_Imposta
            End Get
        End Property
        Public ReadOnly Property R1_QuaRifColumn() As DataColumn
            Get
                Return Me.dcR1_QuaRif
            End Get
        End Property
        Public ReadOnly Property R2_CodFisContColumn() As DataColumn
            Get
                Return Me.dcR2_CodFisCont
            End Get
        End Property
        Public ReadOnly Property R2_Denom1Column() As DataColumn
            Get
                Return Me.dcR2_Denom1
            End Get
        End Property
        Public ReadOnly Property R2_SoggNoResColumn() As DataColumn
            Get
                Return Me.dcR2_SoggNoRes
            End Get
        End Property
        Public ReadOnly Property R2_RedditoColumn() As DataColumn
            Get
                Return Me.dcR2_Reddito
            End Get
        End Property
        Public ReadOnly Property R2_ImpEstCorrColumn() As DataColumn
            Get
                Return Me.dcR2_ImpEstCorr
            End Get
        End Property
        Public ReadOnly Property R2_ImpEstPrecColumn() As DataColumn
            Get
                Return Me.dcR2_ImpEstPrec
            End Get
        End Property
        Public ReadOnly Property R2_UtiDistrColumn() As DataColumn
            Get
                Return Me.dcR2_UtiDistr
            End Get
        End Property
        Public ReadOnly Property R2_ImpostaColumn() As DataColumn
            Get
                Return Me.dcR2_Imposta
            End Get
        End Property
        Public ReadOnly Property R2_QuaRifColumn() As DataColumn
            Get
                Return Me.dcR2_QuaRif
            End Get
        End Property
        Public ReadOnly Property R3_CodFisContColumn() As DataColumn
            Get
                Return Me.dcR3_CodFisCont
            End Get
        End Property
        Public ReadOnly Property R3_Denom1Column() As DataColumn
            Get
                Return Me.dcR3_Denom1
            End Get
        End Property
        Public ReadOnly Property R3_SoggNoResColumn() As DataColumn
            Get
                Return Me.dcR3_SoggNoRes
            End Get
        End Property
        Public ReadOnly Property R3_RedditoColumn() As DataColumn
            Get
                Return Me.dcR3_Reddito
            End Get
        End Property
        Public ReadOnly Property R3_ImpEstCorrColumn() As DataColumn
            Get
                Return Me.dcR3_ImpEstCorr
            End Get
        End Property
        Public ReadOnly Property R3_ImpEstPrecColumn() As DataColumn
            Get
                Return Me.dcR3_ImpEstPrec
            End Get
        End Property
        Public ReadOnly Property R3_UtiDistrColumn() As DataColumn
            Get
                Return Me.dcR3_UtiDistr
            End Get
        End Property
        Public ReadOnly Property R3_ImpostaColumn() As DataColumn
            Get
                Return Me.dcR3_Imposta
            End Get
        End Property
        Public ReadOnly Property R3_QuaRifColumn() As DataColumn
            Get
                Return Me.dcR3_QuaRif
            End Get
        End Property
        Public ReadOnly Property R4_CodFisContColumn() As DataColumn
            Get
                Return Me.dcR4_CodFisCont
            End Get
        End Property
        Public ReadOnly Property R4_Denom1Column() As DataColumn
            Get
                Return Me.dcR4_Denom1
            End Get
        End Property
        Public ReadOnly Property R4_SoggNoResColumn() As DataColumn
            Get
                Return Me.dcR4_SoggNoRes
            End Get
        End Property
        Public ReadOnly Property R4_RedditoColumn() As DataColumn
            Get
                Return Me.dcR4_Reddito
            End Get
        End Property
        Public ReadOnly Property R4_ImpEstCorrColumn() As DataColumn
            Get
                Return Me.dcR4_ImpEstCorr
            End Get
        End Property
        Public ReadOnly Property R4_ImpEstPrecColumn() As DataColumn
            Get
                Return Me.dcR4_ImpEstPrec
            End Get
        End Property
        Public ReadOnly Property R4_UtiDistrColumn() As DataColumn
            Get
                Return Me.dcR4_UtiDistr
            End Get
        End Property
        Public ReadOnly Property R4_ImpostaColumn() As DataColumn
            Get
                Return Me.dcR4_Imposta
            End Get
        End Property
        Public ReadOnly Property R4_QuaRifColumn() As DataColumn
            Get
                Return Me.dcR4_QuaRif
            End Get
        End Property
        ''' <summary>
        ''' ReddMinRidTOT is stored alongside the RF, RG and RH columns. It is not computed from
        ''' them here.
        ''' </summary>
        Public ReadOnly Property ReddMinRidRFColumn() As DataColumn
            Get
                Return Me.dcReddMinRidRF
            End Get
        End Property
        Public ReadOnly Property ReddMinRidRGColumn() As DataColumn
            Get
                Return Me.dcReddMinRidRG
            End Get
        End Property
        Public ReadOnly Property ReddMinRidRHColumn() As DataColumn
            Get
                Return Me.dcReddMinRidRH
            End Get
        End Property
        Public ReadOnly Property ReddMinRidTOTColumn() As DataColumn
            Get
                Return Me.dcReddMinRidTOT
            End Get
        End Property
        ''' <summary>
        ''' The _Ires columns from here on are separate columns from their unsuffixed
        ''' counterparts earlier in the table. Writing one never updates the other, so both must
        ''' be set where both are read.
        ''' </summary>
        Public ReadOnly Property N14DaRGPerd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRGPerd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRFPerd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRFPerd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRFPerdIll_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRFPerdIll_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRD15Perd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRD15Perd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRF64Perd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRF64Perd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRG32Perd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRG32Perd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRH10Perd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRH10Perd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DiPeriodo_IresColumn() As DataColumn
            Get
                Return Me.dcN14DiPeriodo_Ires
            End Get
        End Property
        Public ReadOnly Property N14Piena_IresColumn() As DataColumn
            Get
                Return Me.dcN14Piena_Ires
            End Get
        End Property
        Public ReadOnly Property N14LavAut_IresColumn() As DataColumn
            Get
                Return Me.dcN14LavAut_Ires
            End Get
        End Property
        ''' <summary>
        ''' This S45 _Ires group mirrors only part of the unsuffixed S45 group: ReddImpr,
        ''' RendUt, EccCreIrap and EccAttr. The remaining S45 columns have no _Ires twin.
        ''' </summary>
        Public ReadOnly Property S45ReddImpr_IresColumn() As DataColumn
            Get
                Return Me.dcS45ReddImpr_Ires
            End Get
        End Property
        Public ReadOnly Property S45RendUt_IresColumn() As DataColumn
            Get
                Return Me.dcS45RendUt_Ires
            End Get
        End Property
        Public ReadOnly Property S45EccCreIrap_IresColumn() As DataColumn
            Get
                Return Me.dcS45EccCreIrap_Ires
            End Get
        End Property
        Public ReadOnly Property S45EccAttr_IresColumn() As DataColumn
            Get
                Return Me.dcS45EccAttr_Ires
            End Get
        End Property
        ''' <summary>
        ''' This is the _Ires copy of the RJ, RF, RG, RH and RD DedACE and ACE sets and their
        ''' TotUtil and Residuo_ACE columns. Keep the prefixes and their order matched to the
        ''' unsuffixed set above.
        ''' </summary>
        Public ReadOnly Property RJ_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRJ_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RF_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRF_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RG_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRG_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RH_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRH_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RD_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRD_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RJ_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRJ_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property RF_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRF_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property RG_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRG_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property RH_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRH_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property RD_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRD_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property TotUtil_IresColumn() As DataColumn
            Get
                Return Me.dcTotUtil_Ires
            End Get
        End Property
        Public ReadOnly Property Residuo_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcResiduo_ACE_Ires
            End Get
        End Property
        ''' <summary>
        ''' S11_Provenienza is the last accessor in this table and follows no numbered sequence.
        ''' </summary>
        Public ReadOnly Property S11_ProvenienzaColumn() As DataColumn
            Get
                Return Me.dcS11_Provenienza
            End Get
        End Property
#End Region

    End Class

End Class

Partial Public Class ds750_027
    Inherits DataSetBase
    
    Partial Public Class _750_027DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column property returns the DataColumn cached in bridator dc field, not a lookup by
        ''' name. Callers can pass the result to the row indexer, to Select filters or to binding
        ''' code.
        ''' </summary>
        Public ReadOnly Property N1NoAde_IresColumn() As DataColumn
            Get
                Return Me.dcN1NoAde_Ires
            End Get
        End Property
        
        Public ReadOnly Property N2NoAde_IresColumn() As DataColumn
            Get
                Return Me.dcN2NoAde_Ires
            End Get
        End Property
        
        ''' <summary>
        ''' Several items come in a plain form and an _Ires form: N8DaRH and N8DaRH_Ires, N3DaRE and
        ''' N3DaRE_Ires, N1NoAde and N1NoAde_Ires, N2NoAde and N2NoAde_Ires, and S18_c5 through S20
        ''' with their _Ires forms. They are separate columns, and each needs bridator own value.
        ''' </summary>
        Public ReadOnly Property N8DaRHColumn() As DataColumn
            Get
                Return Me.dcN8DaRH
            End Get
        End Property
        
        Public ReadOnly Property S41TotRitRGColumn() As DataColumn
            Get
                Return Me.dcS41TotRitRG
            End Get
        End Property
        
        Public ReadOnly Property S41TotRitRDColumn() As DataColumn
            Get
                Return Me.dcS41TotRitRD
            End Get
        End Property
        
        Public ReadOnly Property N1DaRFColumn() As DataColumn
            Get
                Return Me.dcN1DaRF
            End Get
        End Property
        
        Public ReadOnly Property N2DaRGColumn() As DataColumn
            Get
                Return Me.dcN2DaRG
            End Get
        End Property
        
        Public ReadOnly Property N5DaRDColumn() As DataColumn
            Get
                Return Me.dcN5DaRD
            End Get
        End Property
        
        Public ReadOnly Property N21_IresColumn() As DataColumn
            Get
                Return Me.dcN21_Ires
            End Get
        End Property
        
        Public ReadOnly Property RF_Z_IresColumn() As DataColumn
            Get
                Return Me.dcRF_Z_Ires
            End Get
        End Property
        
        Public ReadOnly Property RG_Z_IresColumn() As DataColumn
            Get
                Return Me.dcRG_Z_Ires
            End Get
        End Property
        
        Public ReadOnly Property RH11_Z_IresColumn() As DataColumn
            Get
                Return Me.dcRH11_Z_Ires
            End Get
        End Property
        
        Public ReadOnly Property N8DaRH_IresColumn() As DataColumn
            Get
                Return Me.dcN8DaRH_Ires
            End Get
        End Property
        
        Public ReadOnly Property CalcN13Column() As DataColumn
            Get
                Return Me.dcCalcN13
            End Get
        End Property
        
        Public ReadOnly Property CalcN14DiPeriodoColumn() As DataColumn
            Get
                Return Me.dcCalcN14DiPeriodo
            End Get
        End Property
        
        Public ReadOnly Property CalcN14PienaColumn() As DataColumn
            Get
                Return Me.dcCalcN14Piena
            End Get
        End Property
        
        Public ReadOnly Property CalcN14LavAutColumn() As DataColumn
            Get
                Return Me.dcCalcN14LavAut
            End Get
        End Property
        
        Public ReadOnly Property N19c1_2Column() As DataColumn
            Get
                Return Me.dcN19c1_2
            End Get
        End Property
        
        Public ReadOnly Property N19c2_2Column() As DataColumn
            Get
                Return Me.dcN19c2_2
            End Get
        End Property
        
        Public ReadOnly Property N19c3_2Column() As DataColumn
            Get
                Return Me.dcN19c3_2
            End Get
        End Property
        
        Public ReadOnly Property N19c4_2Column() As DataColumn
            Get
                Return Me.dcN19c4_2
            End Get
        End Property
        
        Public ReadOnly Property N19c5_2Column() As DataColumn
            Get
                Return Me.dcN19c5_2
            End Get
        End Property
        
        Public ReadOnly Property N19c6_2Column() As DataColumn
            Get
                Return Me.dcN19c6_2
            End Get
        End Property
        
        Public ReadOnly Property N20c1_2Column() As DataColumn
            Get
                Return Me.dcN20c1_2
            End Get
        End Property
        
        Public ReadOnly Property N20c2_2Column() As DataColumn
            Get
                Return Me.dcN20c2_2
            End Get
        End Property
        
        Public ReadOnly Property N20c3_2Column() As DataColumn
            Get
                Return Me.dcN20c3_2
            End Get
        End Property
        
        Public ReadOnly Property N20c4_2Column() As DataColumn
            Get
                Return Me.dcN20c4_2
            End Get
        End Property
        
        Public ReadOnly Property N20c5_2Column() As DataColumn
            Get
                Return Me.dcN20c5_2
            End Get
        End Property
        
        Public ReadOnly Property N20c6_2Column() As DataColumn
            Get
                Return Me.dcN20c6_2
            End Get
        End Property
        
        ''' <summary>
        ''' This block of columns ending in Tra has a matching block ending in Man with the same
        ''' items in the same order. N17ErogCalamTra, N17ErogCalamMan, ImpSosDedExTra and
        ''' ImpSosDedExMan are pairs of the same kind that sit outside both blocks. A new item added
        ''' to one block needs bridator partner in the other.
        ''' </summary>
        Public ReadOnly Property N16SommeTraColumn() As DataColumn
            Get
                Return Me.dcN16SommeTra
            End Get
        End Property
        
        Public ReadOnly Property N16ContrTraColumn() As DataColumn
            Get
                Return Me.dcN16ContrTra
            End Get
        End Property
        
        Public ReadOnly Property N16IndenTraColumn() As DataColumn
            Get
                Return Me.dcN16IndenTra
            End Get
        End Property
        
        Public ReadOnly Property N16EnasarcoTraColumn() As DataColumn
            Get
                Return Me.dcN16EnasarcoTra
            End Get
        End Property
        
        Public ReadOnly Property N16c1TraColumn() As DataColumn
            Get
                Return Me.dcN16c1Tra
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrTraColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrTra
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrNewTraColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrNewTra
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiImmTraColumn() As DataColumn
            Get
                Return Me.dcN17MutuiImmTra
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiManTraColumn() As DataColumn
            Get
                Return Me.dcN17MutuiManTra
            End Get
        End Property
        
        Public ReadOnly Property N17SpeseTraColumn() As DataColumn
            Get
                Return Me.dcN17SpeseTra
            End Get
        End Property
        
        Public ReadOnly Property N17ErogStudioTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogStudioTra
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSpettTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogSpettTra
            End Get
        End Property
        
        Public ReadOnly Property N17ErogMusicTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogMusicTra
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSoccTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogSoccTra
            End Get
        End Property
        
        Public ReadOnly Property N17ErogVeneziaTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogVeneziaTra
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamStraTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamStraTra
            End Get
        End Property
        
        Public ReadOnly Property N17AltriOneriTraColumn() As DataColumn
            Get
                Return Me.dcN17AltriOneriTra
            End Get
        End Property
        
        Public ReadOnly Property N17c10TraColumn() As DataColumn
            Get
                Return Me.dcN17c10Tra
            End Get
        End Property
        
        Public ReadOnly Property N17c20TraColumn() As DataColumn
            Get
                Return Me.dcN17c20Tra
            End Get
        End Property
        
        Public ReadOnly Property N17c21TraColumn() As DataColumn
            Get
                Return Me.dcN17c21Tra
            End Get
        End Property
        
        Public ReadOnly Property N17c22TraColumn() As DataColumn
            Get
                Return Me.dcN17c22Tra
            End Get
        End Property
        
        Public ReadOnly Property N17c23TraColumn() As DataColumn
            Get
                Return Me.dcN17c23Tra
            End Get
        End Property
        
        Public ReadOnly Property N17c26TraColumn() As DataColumn
            Get
                Return Me.dcN17c26Tra
            End Get
        End Property
        
        Public ReadOnly Property N17ErogONLUSTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogONLUSTra
            End Get
        End Property
        
        Public ReadOnly Property N17ErogOVTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogOVTra
            End Get
        End Property
        
        Public ReadOnly Property N18c7TraColumn() As DataColumn
            Get
                Return Me.dcN18c7Tra
            End Get
        End Property
        
        Public ReadOnly Property N23TraColumn() As DataColumn
            Get
                Return Me.dcN23Tra
            End Get
        End Property
        
        Public ReadOnly Property N24TraColumn() As DataColumn
            Get
                Return Me.dcN24Tra
            End Get
        End Property
        
        Public ReadOnly Property N25TraColumn() As DataColumn
            Get
                Return Me.dcN25Tra
            End Get
        End Property
        
        Public ReadOnly Property ProvNolImbarTraColumn() As DataColumn
            Get
                Return Me.dcProvNolImbarTra
            End Get
        End Property
        
        ''' <summary>
        ''' Mirror of the Tra block above, one column for each Tra column, in the same order.
        ''' </summary>
        Public ReadOnly Property N16SommeManColumn() As DataColumn
            Get
                Return Me.dcN16SommeMan
            End Get
        End Property
        
        Public ReadOnly Property N16ContrManColumn() As DataColumn
            Get
                Return Me.dcN16ContrMan
            End Get
        End Property
        
        Public ReadOnly Property N16IndenManColumn() As DataColumn
            Get
                Return Me.dcN16IndenMan
            End Get
        End Property
        
        Public ReadOnly Property N16EnasarcoManColumn() As DataColumn
            Get
                Return Me.dcN16EnasarcoMan
            End Get
        End Property
        
        Public ReadOnly Property N16c1ManColumn() As DataColumn
            Get
                Return Me.dcN16c1Man
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrMan
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrNewManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrNewMan
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiImmManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiImmMan
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiManManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiManMan
            End Get
        End Property
        
        Public ReadOnly Property N17SpeseManColumn() As DataColumn
            Get
                Return Me.dcN17SpeseMan
            End Get
        End Property
        
        Public ReadOnly Property N17ErogStudioManColumn() As DataColumn
            Get
                Return Me.dcN17ErogStudioMan
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSpettManColumn() As DataColumn
            Get
                Return Me.dcN17ErogSpettMan
            End Get
        End Property
        
        Public ReadOnly Property N17ErogMusicManColumn() As DataColumn
            Get
                Return Me.dcN17ErogMusicMan
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSoccManColumn() As DataColumn
            Get
                Return Me.dcN17ErogSoccMan
            End Get
        End Property
        
        Public ReadOnly Property N17ErogVeneziaManColumn() As DataColumn
            Get
                Return Me.dcN17ErogVeneziaMan
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamStraManColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamStraMan
            End Get
        End Property
        
        Public ReadOnly Property N17AltriOneriManColumn() As DataColumn
            Get
                Return Me.dcN17AltriOneriMan
            End Get
        End Property
        
        Public ReadOnly Property N17c10ManColumn() As DataColumn
            Get
                Return Me.dcN17c10Man
            End Get
        End Property
        
        Public ReadOnly Property N17c20ManColumn() As DataColumn
            Get
                Return Me.dcN17c20Man
            End Get
        End Property
        
        Public ReadOnly Property N17c21ManColumn() As DataColumn
            Get
                Return Me.dcN17c21Man
            End Get
        End Property
        
        Public ReadOnly Property N17c22ManColumn() As DataColumn
            Get
                Return Me.dcN17c22Man
            End Get
        End Property
        
        Public ReadOnly Property N17c23ManColumn() As DataColumn
            Get
                Return Me.dcN17c23Man
            End Get
        End Property
        
        Public ReadOnly Property N17c26ManColumn() As DataColumn
            Get
                Return Me.dcN17c26Man
            End Get
        End Property
        
        Public ReadOnly Property N17ErogONLUSManColumn() As DataColumn
            Get
                Return Me.dcN17ErogONLUSMan
            End Get
        End Property
        
        Public ReadOnly Property N17ErogOVManColumn() As DataColumn
            Get
                Return Me.dcN17ErogOVMan
            End Get
        End Property
        
        Public ReadOnly Property N18c7ManColumn() As DataColumn
            Get
                Return Me.dcN18c7Man
            End Get
        End Property
        
        Public ReadOnly Property N23ManColumn() As DataColumn
            Get
                Return Me.dcN23Man
            End Get
        End Property
        
        Public ReadOnly Property N24ManColumn() As DataColumn
            Get
                Return Me.dcN24Man
            End Get
        End Property
        
        Public ReadOnly Property N25ManColumn() As DataColumn
            Get
                Return Me.dcN25Man
            End Get
        End Property
        
        Public ReadOnly Property ProvNolImbarManColumn() As DataColumn
            Get
                Return Me.dcProvNolImbarMan
            End Get
        End Property
        
        Public ReadOnly Property N22c1TRColumn() As DataColumn
            Get
                Return Me.dcN22c1TR
            End Get
        End Property
        
        Public ReadOnly Property N22c2TRColumn() As DataColumn
            Get
                Return Me.dcN22c2TR
            End Get
        End Property
        
        Public ReadOnly Property ProvNolImbarRFColumn() As DataColumn
            Get
                Return Me.dcProvNolImbarRF
            End Get
        End Property
        
        Public ReadOnly Property Perd_N14_IlliImpColumn() As DataColumn
            Get
                Return Me.dcPerd_N14_IlliImp
            End Get
        End Property
        
        Public ReadOnly Property PerdN14IlliImp_IresColumn() As DataColumn
            Get
                Return Me.dcPerdN14IlliImp_Ires
            End Get
        End Property
        
        Public ReadOnly Property CalcN14DiPeriodo_AccColumn() As DataColumn
            Get
                Return Me.dcCalcN14DiPeriodo_Acc
            End Get
        End Property
        
        Public ReadOnly Property CalcN14Piena_AccColumn() As DataColumn
            Get
                Return Me.dcCalcN14Piena_Acc
            End Get
        End Property
        
        Public ReadOnly Property CalcN14LavAut_AccColumn() As DataColumn
            Get
                Return Me.dcCalcN14LavAut_Acc
            End Get
        End Property
        
        Public ReadOnly Property CalcPerdRHDiCuiIll_ZColumn() As DataColumn
            Get
                Return Me.dcCalcPerdRHDiCuiIll_Z
            End Get
        End Property
        
        Public ReadOnly Property CalcPerdRH_ZColumn() As DataColumn
            Get
                Return Me.dcCalcPerdRH_Z
            End Get
        End Property
        
        Public ReadOnly Property ForzaQuadroSocNoOpColumn() As DataColumn
            Get
                Return Me.dcForzaQuadroSocNoOp
            End Get
        End Property
        
        Public ReadOnly Property S11_ImpegnoColumn() As DataColumn
            Get
                Return Me.dcS11_Impegno
            End Get
        End Property
        
        Public ReadOnly Property S11_SoggNoObblCompColumn() As DataColumn
            Get
                Return Me.dcS11_SoggNoObblComp
            End Get
        End Property
        
        Public ReadOnly Property S11_EsclusioneColumn() As DataColumn
            Get
                Return Me.dcS11_Esclusione
            End Get
        End Property
        
        Public ReadOnly Property S11_CausaDisapColumn() As DataColumn
            Get
                Return Me.dcS11_CausaDisap
            End Get
        End Property
        
        Public ReadOnly Property S11_SocNonOpColumn() As DataColumn
            Get
                Return Me.dcS11_SocNonOp
            End Get
        End Property
        
        Public ReadOnly Property S11_IrapColumn() As DataColumn
            Get
                Return Me.dcS11_Irap
            End Get
        End Property
        
        Public ReadOnly Property S11_IVAColumn() As DataColumn
            Get
                Return Me.dcS11_IVA
            End Get
        End Property
        
        Public ReadOnly Property S11_CasiParColumn() As DataColumn
            Get
                Return Me.dcS11_CasiPar
            End Get
        End Property
        
        ''' <summary>
        ''' The AnnoPrec3, AnnoPrec2 and AnnoPrec groups each hold the same ten items: GG, Beni,
        ''' ImmA10, ImmAb, Imm, Altre, Ricavi, IncRim, Prov and Comuni. A change to one group's
        ''' items should be repeated in the other two.
        ''' </summary>
        Public ReadOnly Property AnnoPrec3_GGColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_GG
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec3_BeniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Beni
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec3_ImmA10Column() As DataColumn
            Get
                Return Me.dcAnnoPrec3_ImmA10
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec3_ImmAbColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_ImmAb
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec3_ImmColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Imm
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec3_AltreColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Altre
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec3_RicaviColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Ricavi
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec3_IncRimColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_IncRim
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec3_ProvColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Prov
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec3_ComuniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Comuni
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_GGColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_GG
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_BeniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Beni
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_ImmA10Column() As DataColumn
            Get
                Return Me.dcAnnoPrec2_ImmA10
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_ImmAbColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_ImmAb
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_ImmColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Imm
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_AltreColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Altre
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_RicaviColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Ricavi
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_IncRimColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_IncRim
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_ProvColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Prov
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec2_ComuniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Comuni
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_GGColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_GG
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_BeniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Beni
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_ImmA10Column() As DataColumn
            Get
                Return Me.dcAnnoPrec_ImmA10
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_ImmAbColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_ImmAb
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_ImmColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Imm
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_AltreColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Altre
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_RicaviColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Ricavi
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_IncRimColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_IncRim
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_ProvColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Prov
            End Get
        End Property
        
        Public ReadOnly Property AnnoPrec_ComuniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Comuni
            End Get
        End Property
        
        ''' <summary>
        ''' The Med group repeats the AnnoPrec items except GG, which has no Med column.
        ''' </summary>
        Public ReadOnly Property Med_BeniColumn() As DataColumn
            Get
                Return Me.dcMed_Beni
            End Get
        End Property
        
        Public ReadOnly Property Med_ImmA10Column() As DataColumn
            Get
                Return Me.dcMed_ImmA10
            End Get
        End Property
        
        Public ReadOnly Property Med_ImmAbColumn() As DataColumn
            Get
                Return Me.dcMed_ImmAb
            End Get
        End Property
        
        Public ReadOnly Property Med_ImmColumn() As DataColumn
            Get
                Return Me.dcMed_Imm
            End Get
        End Property
        
        Public ReadOnly Property Med_AltreColumn() As DataColumn
            Get
                Return Me.dcMed_Altre
            End Get
        End Property
        
        Public ReadOnly Property Med_RicaviColumn() As DataColumn
            Get
                Return Me.dcMed_Ricavi
            End Get
        End Property
        
        Public ReadOnly Property Med_IncRimColumn() As DataColumn
            Get
                Return Me.dcMed_IncRim
            End Get
        End Property
        
        Public ReadOnly Property Med_ProvColumn() As DataColumn
            Get
                Return Me.dcMed_Prov
            End Get
        End Property
        
        Public ReadOnly Property Med_ComuniColumn() As DataColumn
            Get
                Return Me.dcMed_Comuni
            End Get
        End Property
        
        ''' <summary>
        ''' Rows S12 to S17 each expose only a c1 and a c4 column. S18 exposes c2, c3 and c5, and
        ''' S19 exposes c1 to c4 plus the DaQuadri and Man columns.
        ''' </summary>
        Public ReadOnly Property S12_c1Column() As DataColumn
            Get
                Return Me.dcS12_c1
            End Get
        End Property
        
        Public ReadOnly Property S12_c4Column() As DataColumn
            Get
                Return Me.dcS12_c4
            End Get
        End Property
        
        Public ReadOnly Property S13_c1Column() As DataColumn
            Get
                Return Me.dcS13_c1
            End Get
        End Property
        
        Public ReadOnly Property S13_c4Column() As DataColumn
            Get
                Return Me.dcS13_c4
            End Get
        End Property
        
        Public ReadOnly Property S14_c1Column() As DataColumn
            Get
                Return Me.dcS14_c1
            End Get
        End Property
        
        Public ReadOnly Property S14_c4Column() As DataColumn
            Get
                Return Me.dcS14_c4
            End Get
        End Property
        
        Public ReadOnly Property S15_c1Column() As DataColumn
            Get
                Return Me.dcS15_c1
            End Get
        End Property
        
        Public ReadOnly Property S15_c4Column() As DataColumn
            Get
                Return Me.dcS15_c4
            End Get
        End Property
        
        Public ReadOnly Property S16_c1Column() As DataColumn
            Get
                Return Me.dcS16_c1
            End Get
        End Property
        
        Public ReadOnly Property S16_c4Column() As DataColumn
            Get
                Return Me.dcS16_c4
            End Get
        End Property
        
        Public ReadOnly Property S17_c1Column() As DataColumn
            Get
                Return Me.dcS17_c1
            End Get
        End Property
        
        Public ReadOnly Property S17_c4Column() As DataColumn
            Get
                Return Me.dcS17_c4
            End Get
        End Property
        
        Public ReadOnly Property S18_c2Column() As DataColumn
            Get
                Return Me.dcS18_c2
            End Get
        End Property
        
        Public ReadOnly Property S18_c3Column() As DataColumn
            Get
                Return Me.dcS18_c3
            End Get
        End Property
        
        Public ReadOnly Property S18_c5Column() As DataColumn
            Get
                Return Me.dcS18_c5
            End Get
        End Property
        
        ''' <summary>
        ''' CalS19_DaQuadri and S19_DaQuadri are two separate columns. Code that fills one does not
        ''' fill the other through this table.
        ''' </summary>
        Public ReadOnly Property CalS19_DaQuadriColumn() As DataColumn
            Get
                Return Me.dcCalS19_DaQuadri
            End Get
        End Property
        
        Public ReadOnly Property S19_DaQuadriColumn() As DataColumn
            Get
                Return Me.dcS19_DaQuadri
            End Get
        End Property
        
        Public ReadOnly Property S19_ManColumn() As DataColumn
            Get
                Return Me.dcS19_Man
            End Get
        End Property
        
        Public ReadOnly Property S19_c1Column() As DataColumn
            Get
                Return Me.dcS19_c1
            End Get
        End Property
        
        Public ReadOnly Property S19_c2Column() As DataColumn
            Get
                Return Me.dcS19_c2
            End Get
        End Property
        
        Public ReadOnly Property S19_c3Column() As DataColumn
            Get
                Return Me.dcS19_c3
            End Get
        End Property
        
        Public ReadOnly Property S19_c4Column() As DataColumn
            Get
                Return Me.dcS19_c4
            End Get
        End Property
        
        Public ReadOnly Property S20Column() As DataColumn
            Get
                Return Me.dcS20
            End Get
        End Property
        
        Public ReadOnly Property SoggOpColumn() As DataColumn
            Get
                Return Me.dcSoggOp
            End Get
        End Property
        
        Public ReadOnly Property N1NoAdeColumn() As DataColumn
            Get
                Return Me.dcN1NoAde
            End Get
        End Property
        
        Public ReadOnly Property N2NoAdeColumn() As DataColumn
            Get
                Return Me.dcN2NoAde
            End Get
        End Property
        
        Public ReadOnly Property S18_c5_IresColumn() As DataColumn
            Get
                Return Me.dcS18_c5_Ires
            End Get
        End Property
        
        Public ReadOnly Property S19_c1_IresColumn() As DataColumn
            Get
                Return Me.dcS19_c1_Ires
            End Get
        End Property
        
        Public ReadOnly Property S19_c2_IresColumn() As DataColumn
            Get
                Return Me.dcS19_c2_Ires
            End Get
        End Property
        
        Public ReadOnly Property S19_c3_IresColumn() As DataColumn
            Get
                Return Me.dcS19_c3_Ires
            End Get
        End Property
        
        Public ReadOnly Property S19_c4_IresColumn() As DataColumn
            Get
                Return Me.dcS19_c4_Ires
            End Get
        End Property
        
        Public ReadOnly Property S20_IresColumn() As DataColumn
            Get
                Return Me.dcS20_Ires
            End Get
        End Property
        
        Public ReadOnly Property ImpSosDedExRFColumn() As DataColumn
            Get
                Return Me.dcImpSosDedExRF
            End Get
        End Property
        
        Public ReadOnly Property ImpSosDedExTraColumn() As DataColumn
            Get
                Return Me.dcImpSosDedExTra
            End Get
        End Property
        
        Public ReadOnly Property ImpSosDedExManColumn() As DataColumn
            Get
                Return Me.dcImpSosDedExMan
            End Get
        End Property
        
        Public ReadOnly Property N3DaREColumn() As DataColumn
            Get
                Return Me.dcN3DaRE
            End Get
        End Property
        
        Public ReadOnly Property N3DaRE_IresColumn() As DataColumn
            Get
                Return Me.dcN3DaRE_Ires
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalam
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamTra
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamManColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamMan
            End Get
        End Property
        
        Public ReadOnly Property NumRighiS45Column() As DataColumn
            Get
                Return Me.dcNumRighiS45
            End Get
        End Property
        
        Public ReadOnly Property CI_RedEColumn() As DataColumn
            Get
                Return Me.dcCI_RedE
            End Get
        End Property
        
        Public ReadOnly Property CI_RedFColumn() As DataColumn
            Get
                Return Me.dcCI_RedF
            End Get
        End Property
        
        Public ReadOnly Property CI_RedGColumn() As DataColumn
            Get
                Return Me.dcCI_RedG
            End Get
        End Property
        
        Public ReadOnly Property CI_RedDColumn() As DataColumn
            Get
                Return Me.dcCI_RedD
            End Get
        End Property
        
        Public ReadOnly Property ReddImmEsIVIEColumn() As DataColumn
            Get
                Return Me.dcReddImmEsIVIE
            End Get
        End Property
        
        Public ReadOnly Property S124DetrTotStartUpc3Column() As DataColumn
            Get
                Return Me.dcS124DetrTotStartUpc3
            End Get
        End Property
        
        Public ReadOnly Property S124DetrTotPMc4Column() As DataColumn
            Get
                Return Me.dcS124DetrTotPMc4
            End Get
        End Property
        
        Public ReadOnly Property ImpDaPDSColumn() As DataColumn
            Get
                Return Me.dcImpDaPDS
            End Get
        End Property
        
        Public ReadOnly Property NumRighiS45c15Column() As DataColumn
            Get
                Return Me.dcNumRighiS45c15
            End Get
        End Property
        
        Public ReadOnly Property S45RecACEInn_TotColumn() As DataColumn
            Get
                Return Me.dcS45RecACEInn_Tot
            End Get
        End Property
        
        Public ReadOnly Property N26DiCui30TraColumn() As DataColumn
            Get
                Return Me.dcN26DiCui30Tra
            End Get
        End Property
        
        Public ReadOnly Property N26DiCui60TraColumn() As DataColumn
            Get
                Return Me.dcN26DiCui60Tra
            End Get
        End Property
        
        Public ReadOnly Property ReddImmEsSeqColumn() As DataColumn
            Get
                Return Me.dcReddImmEsSeq
            End Get
        End Property
        
        ''' <summary>
        ''' Sys_NumArc is the third value FindByKey matches on, after ChiavePadre and ChiaveCustom.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted that have not yet been accepted.
        ''' This can be larger than the number of rows whose fields can be read.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Valid indexes run from 0 to Count - 1. Anything else throws. The row at an index may be
        ''' in the Deleted state, and reading bridator fields then throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_027Row
            Get
                ' This cast cannot fail for rows held by this table, because every row is built by
                ' NewRowFromBuilder.
                Return CType(Me.Rows(index),_750_027Row)
            End Get
        End Property
        
        ''' <summary>
        ''' Returns a typed copy of the table's structure. MyBase.Clone builds the new instance and
        ''' copies the schema. InitVars is then run on that copy, so bridator dc fields are set by bridator
        ''' own InitVars. Every column property of the copy reads one of those fields, so the copy
        ''' must not be handed out before that call.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_027DataTable = CType(MyBase.Clone,_750_027DataTable)
            ' Leaving this out hands back a table whose column properties return whatever bridator dc
            ' fields held when MyBase.Clone returned, not what InitVars sets.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The new row is detached. It is not counted, enumerated or found by FindByKey until it is
        ''' passed to Add_750_027Row. It already has the table's columns and their default values.
        ''' </summary>
        Public Function New_750_027Row() As _750_027Row
            ' The cast always succeeds, because NewRowFromBuilder creates every row of this table
            ' as a _750_027Row.
            Return CType(Me.NewRow,_750_027Row)
        End Function
        
        ''' <summary>
        ''' Removes the row from the table entirely rather than marking it Deleted.
        ''' </summary>
        Public Sub Remove_750_027Row(ByVal row As _750_027Row)
            ' Rows.Remove acts like Delete followed by AcceptChanges on that row. A later update
            ' through a data adapter therefore sends no delete for it. Callers who need the delete
            ' stored must call Delete on the row instead.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' The row must have come from New_750_027Row on this same table and must not already be in
        ''' it. Otherwise Rows.Add throws ArgumentException.
        ''' </summary>
        Public Sub Add_750_027Row(ByVal row As _750_027Row)
            ' When a primary key is set, bridator columns do not allow DBNull and must be unique. A row
            ' with an empty key part or a key that is already present is rejected here with an
            ' exception, and it is not added.
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Lets For Each run over the table directly. Items come out typed as Object, in Rows
        ''' order, and include rows marked Deleted.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' DataTable calls this for every row it builds, including rows from NewRow, rows loaded by
        ''' a fill and rows from ImportRow. Overriding it is what makes every row of this table a
        ''' _750_027Row, so the casts in Item and New_750_027Row hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_027Row(builder)
        End Function
        
        ''' <summary>
        ''' DataTable uses the returned type when it builds row arrays. Arrays from Select and
        ''' GetErrors then hold _750_027Row and can be cast to that array type. This must name the
        ''' same class NewRowFromBuilder creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_027Row)
        End Function
        
        ''' <summary>
        ''' Looks a row up through the table's primary key. The key must be exactly the three
        ''' columns ChiavePadre, ChiaveCustom and Sys_NumArc, in that order. The values are matched
        ''' by position, not by name. Returns Nothing when no row matches.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_027Row
            ' Rows.Find throws MissingPrimaryKeyException if the table has no primary key. It
            ' throws ArgumentException if the key has a number of columns other than three.
            ' Sys_NumArc goes in as a String, so the key column must accept that value for the
            ' match to work.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_750_027Row)
        End Function
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Friend, so rows are only built by the table through NewRowFromBuilder, never directly by
        ''' callers.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the builder when MyBase.New returns, so the cast must
            ' come after that call.
            Me.dt750_027 = CType(Me.Table,_750_027DataTable)
        End Sub
        
        ''' <summary>
        ''' All text properties of the row follow the same pattern. The raw value is read from the
        ''' row, turned into the result by GetFieldString, and then fieldValue is assigned back to
        ''' the same column.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.FLAGColumn
                fieldValue = Me(field)
                ' The column name is passed so GetFieldString can tell which field it is handling.
                ' The column object itself is held in field.
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.FLAGColumn.ColumnName)
                ' The assignment goes after GetFieldString, so the row keeps whatever fieldValue
                ' holds once that call returns. Because it goes through the DataRow indexer, even
                ' a plain read raises the table's ColumnChanging and ColumnChanged events for this
                ' column.
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.FLAGColumn
                ' The current value is read first because SetField receives it together with the
                ' new Value. What SetField leaves in fieldValue is what gets stored.
                fieldValue = Me(field)
                Me.SetField(fieldValue, Value, Me.dt750_027.FLAGColumn.ColumnName)
                ' Only this assignment reaches the row. Until it runs, the row still holds the old
                ' value, and any type or constraint failure of the column is raised here.
                Me(field) = fieldValue
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.DatVarColumn
                fieldValue = Me(field)
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.DatVarColumn.ColumnName)
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.DatVarColumn
                fieldValue = Me(field)
                Me.SetField(fieldValue, Value, Me.dt750_027.DatVarColumn.ColumnName)
                Me(field) = fieldValue
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.OraVarColumn
                fieldValue = Me(field)
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.OraVarColumn.ColumnName)
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.OraVarColumn
                fieldValue = Me(field)
                Me.SetField(fieldValue, Value, Me.dt750_027.OraVarColumn.ColumnName)
                Me(field) = fieldValue
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.FlagEditColumn
                fieldValue = Me(field)
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.FlagEditColumn.ColumnName)
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.FlagEditColumn
                fieldValue = Me(field)
                Me.SetField(fieldValue, Value, Me.dt750_027.FlagEditColumn.ColumnName)
                Me(field) = fieldValue
            End Set
        End Property
        
        ''' <summary>
        ''' ChiavePadre is the first of the three values FindByKey matches on. Changing it on a row
        ''' already in the table changes that row's key. When a primary key is set, the change fails
        ''' if another row already has the same three values.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.ChiavePadreColumn
                fieldValue = Me(field)
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.ChiavePadreColumn.ColumnName)
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.ChiavePadreColumn
                fieldValue = Me(field)
                ' The new key part is only stored when the next line writes it, so the uniqueness
                ' check of the primary key runs at that assignment.
                Me.SetField(fieldValue, Value, Me.dt750_027.ChiavePadreColumn.ColumnName)
                Me(field) = fieldValue
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' String columns have a single getter and setter. Numeric amount columns come in pairs: a
        ''' read/write property and a read-only overload that takes bolNegative.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me.Item(dt750_027.ChiaveCustomColumn), dt750_027.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(dt750_027.ChiaveCustomColumn), value, dt750_027.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Calculation flag. Only 0, 1 and 2 are written; any other value is refused in the setter.
        ''' </summary>
        Public Property Calc_N() As Int16
            Get
                ' The getter does no range check. A value put into the column without this setter,
                ' for example when the table is filled from storage, is returned as it is.
                Return GetFieldShort(Me.Item(dt750_027.Calc_NColumn), dt750_027.Calc_NColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' This is a substring test on the text "0|1|2", not a list lookup. It holds
                ' because any other Int16 turns into a string that is not a substring of that
                ' text. For example, 12 gives "12" and -1 gives "-1", and both are rejected. If
                ' the list is extended, each value must stay separated from bridator neighbours. With
                ' "0|1|23", the values 2 and 3 would also pass.
                If Not ("0|1|2").Contains(value.ToString) Then
                    ' The warning is a modal message box, so the setter waits until the user
                    ' closes it. The column keeps bridator previous value, and the caller gets no
                    ' exception or return value to show the write was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_N della tabella 750_027", value.ToString))
                Else
                    ' Only reached for 0, 1 or 2.
                    SetField(Me.Item(dt750_027.Calc_NColumn), value, dt750_027.Calc_NColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property ForzaQuadro() As String
            Get
                Return GetFieldString(Me.Item(dt750_027.ForzaQuadroColumn), dt750_027.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(dt750_027.ForzaQuadroColumn), value, dt750_027.ForzaQuadroColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The plain getter is the same read as the overload below, with bolNegative fixed to
        ''' False. If the column or the read call changes, keep both in step.
        ''' </summary>
        Public Property N1DaRJ() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1DaRJColumn), dt750_027.N1DaRJColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1DaRJColumn), value, dt750_027.N1DaRJColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as N1DaRJ. The caller chooses bolNegative; the setter has no such option and
        ''' stores the value as given.
        ''' </summary>
        Public ReadOnly Property N1DaRJ(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1DaRJColumn), dt750_027.N1DaRJColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as N1DaRJ, on bridator own column.
        ''' </summary>
        Public Property N1DaRJ_Ires() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1DaRJ_IresColumn), dt750_027.N1DaRJ_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1DaRJ_IresColumn), value, dt750_027.N1DaRJ_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1DaRJ_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1DaRJ_IresColumn), dt750_027.N1DaRJ_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text column, with no numeric read and no bolNegative overload.
        ''' </summary>
        Public Property N1Perd() As String
            Get
                Return GetFieldString(Me.Item(dt750_027.N1PerdColumn), dt750_027.N1PerdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(dt750_027.N1PerdColumn), value, dt750_027.N1PerdColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' From here on, each Int64 column repeats the N1DaRJ pattern: a read/write property that
        ''' reads with bolNegative = False, followed by a read-only overload that passes the
        ''' caller's flag. When adding a column, add both, and pass the new column's own ColumnName
        ''' in each.
        ''' </summary>
        Public Property N1ReddPerd() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1ReddPerdColumn), dt750_027.N1ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1ReddPerdColumn), value, dt750_027.N1ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1ReddPerdColumn), dt750_027.N1ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N1RitAcc() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1RitAccColumn), dt750_027.N1RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1RitAccColumn), value, dt750_027.N1RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1RitAccColumn), dt750_027.N1RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N1ImpEst() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1ImpEstColumn), dt750_027.N1ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1ImpEstColumn), value, dt750_027.N1ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1ImpEstColumn), dt750_027.N1ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N1Altri() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1AltriColumn), dt750_027.N1AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1AltriColumn), value, dt750_027.N1AltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1AltriColumn), dt750_027.N1AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2ReddPerd() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2ReddPerdColumn), dt750_027.N2ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N2ReddPerdColumn), value, dt750_027.N2ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2ReddPerdColumn), dt750_027.N2ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2RitAcc() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2RitAccColumn), dt750_027.N2RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N2RitAccColumn), value, dt750_027.N2RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2RitAccColumn), dt750_027.N2RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2ImpEst() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2ImpEstColumn), dt750_027.N2ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N2ImpEstColumn), value, dt750_027.N2ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2ImpEstColumn), dt750_027.N2ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2Altri() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2AltriColumn), dt750_027.N2AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N2AltriColumn), value, dt750_027.N2AltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2AltriColumn), dt750_027.N2AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text column like N1Perd, placed after the N2 amounts.
        ''' </summary>
        Public Property N2Perd() As String
            Get
                Return GetFieldString(Me.Item(dt750_027.N2PerdColumn), dt750_027.N2PerdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(dt750_027.N2PerdColumn), value, dt750_027.N2PerdColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Group 3 has income or loss, withholdings and foreign tax, but no Altri column.
        ''' </summary>
        Public Property N3ReddPerd() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3ReddPerdColumn), dt750_027.N3ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N3ReddPerdColumn), value, dt750_027.N3ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3ReddPerdColumn), dt750_027.N3ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N3RitAcc() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3RitAccColumn), dt750_027.N3RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N3RitAccColumn), value, dt750_027.N3RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3RitAccColumn), dt750_027.N3RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N3ImpEst() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3ImpEstColumn), dt750_027.N3ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N3ImpEstColumn), value, dt750_027.N3ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3ImpEstColumn), dt750_027.N3ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Land income amounts, each with a Bis companion column that has bridator own pair of
        ''' accessors.
        ''' </summary>
        Public Property TerDom() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerDomColumn), dt750_027.TerDomColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.TerDomColumn), value, dt750_027.TerDomColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TerDom(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerDomColumn), dt750_027.TerDomColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TerDomBis() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerDomBisColumn), dt750_027.TerDomBisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.TerDomBisColumn), value, dt750_027.TerDomBisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TerDomBis(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerDomBisColumn), dt750_027.TerDomBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TerAgr() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerAgrColumn), dt750_027.TerAgrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.TerAgrColumn), value, dt750_027.TerAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TerAgr(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerAgrColumn), dt750_027.TerAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TerAgrBis() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerAgrBisColumn), dt750_027.TerAgrBisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.TerAgrBisColumn), value, dt750_027.TerAgrBisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TerAgrBis(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerAgrBisColumn), dt750_027.TerAgrBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Group 4 has only withholdings and Altri.
        ''' </summary>
        Public Property N4RitAcc() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N4RitAccColumn), dt750_027.N4RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N4RitAccColumn), value, dt750_027.N4RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N4RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N4RitAccColumn), dt750_027.N4RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N4Altri() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N4AltriColumn), dt750_027.N4AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N4AltriColumn), value, dt750_027.N4AltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N4Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N4AltriColumn), dt750_027.N4AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits DataSetBase

#Region " Classi "

    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each column is exposed twice. This parameterless property reads and writes, and the
        ''' overload taking bolNegative only reads. Both use the same column, so changing the column
        ''' for one means changing the other to match, or reads and writes will refer to different
        ''' fields.
        ''' </summary>
        Public Property N5ReddPerd() As Long
            Get
                ' The column object and bridator ColumnName must name the same column, since
                ' GetFieldlong receives both. A property pasted from a neighbour with only one of
                ' the two edited would pair one column's value with another column's name. A
                ' getter on a deleted row throws before GetFieldlong is reached, as in the setter.
                Return Me.GetFieldlong(Me(Me.dt750_027.N5ReddPerdColumn), Me.dt750_027.N5ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Me(column) is evaluated before SetField runs, so the stored value is read first.
                ' On a deleted row that read throws DeletedRowInaccessibleException and nothing is
                ' written. Every setter below behaves the same way.
                Me.SetField(Me(Me.dt750_027.N5ReddPerdColumn), Value, Me.dt750_027.N5ReddPerdColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only: there is no setter taking bolNegative. Whatever the flag
        ''' does affects only the returned value and is never written back to the row.
        ''' </summary>
        Public ReadOnly Property N5ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                ' The flag is passed through unchanged. N5ReddPerd(False) therefore returns
                ' exactly what the parameterless N5ReddPerd returns.
                Return Me.GetFieldlong(Me(Me.dt750_027.N5ReddPerdColumn), Me.dt750_027.N5ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The RitAcc, ImpEst and Altri properties follow the same two-overload pattern as
        ''' N5ReddPerd; only the column differs.
        ''' </summary>
        Public Property N5RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5RitAccColumn), Me.dt750_027.N5RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N5RitAccColumn), Value, Me.dt750_027.N5RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N5RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5RitAccColumn), Me.dt750_027.N5RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N6ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdColumn), Me.dt750_027.N6ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N6ReddPerdColumn), Value, Me.dt750_027.N6ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N6ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdColumn), Me.dt750_027.N6ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N6ReddPerdBis is bridator own column, separate from N6ReddPerd. Writing one never changes the
        ''' other.
        ''' </summary>
        Public Property N6ReddPerdBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdBisColumn), Me.dt750_027.N6ReddPerdBisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N6ReddPerdBisColumn), Value, Me.dt750_027.N6ReddPerdBisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N6ReddPerdBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdBisColumn), Me.dt750_027.N6ReddPerdBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N7ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ReddPerdColumn), Me.dt750_027.N7ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N7ReddPerdColumn), Value, Me.dt750_027.N7ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N7ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ReddPerdColumn), Me.dt750_027.N7ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N7RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7RitAccColumn), Me.dt750_027.N7RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N7RitAccColumn), Value, Me.dt750_027.N7RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N7RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7RitAccColumn), Me.dt750_027.N7RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N7ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ImpEstColumn), Me.dt750_027.N7ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N7ImpEstColumn), Value, Me.dt750_027.N7ImpEstColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N7ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ImpEstColumn), Me.dt750_027.N7ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Line N8 has three sets of four columns: unsuffixed, A and B. Each suffix is a distinct
        ''' column, so a write to N8ReddPerd leaves N8ReddPerdA and N8ReddPerdB unchanged. When
        ''' adding or editing a property, check the suffix on both the column and bridator ColumnName.
        ''' </summary>
        Public Property N8ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdColumn), Me.dt750_027.N8ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ReddPerdColumn), Value, Me.dt750_027.N8ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdColumn), Me.dt750_027.N8ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccColumn), Me.dt750_027.N8RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8RitAccColumn), Value, Me.dt750_027.N8RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccColumn), Me.dt750_027.N8RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstColumn), Me.dt750_027.N8ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ImpEstColumn), Value, Me.dt750_027.N8ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstColumn), Me.dt750_027.N8ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8Altri() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriColumn), Me.dt750_027.N8AltriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8AltriColumn), Value, Me.dt750_027.N8AltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8Altri(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriColumn), Me.dt750_027.N8AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' First column of the A set. It follows the same ReddPerd, RitAcc, ImpEst, Altri order as
        ''' the unsuffixed N8 set.
        ''' </summary>
        Public Property N8ReddPerdA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdAColumn), Me.dt750_027.N8ReddPerdAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ReddPerdAColumn), Value, Me.dt750_027.N8ReddPerdAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ReddPerdA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdAColumn), Me.dt750_027.N8ReddPerdAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8RitAccA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccAColumn), Me.dt750_027.N8RitAccAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8RitAccAColumn), Value, Me.dt750_027.N8RitAccAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8RitAccA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccAColumn), Me.dt750_027.N8RitAccAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8ImpEstA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstAColumn), Me.dt750_027.N8ImpEstAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ImpEstAColumn), Value, Me.dt750_027.N8ImpEstAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ImpEstA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstAColumn), Me.dt750_027.N8ImpEstAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8AltriA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriAColumn), Me.dt750_027.N8AltriAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8AltriAColumn), Value, Me.dt750_027.N8AltriAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8AltriA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriAColumn), Me.dt750_027.N8AltriAColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' First column of the B set, in the same order as the A set.
        ''' </summary>
        Public Property N8ReddPerdB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdBColumn), Me.dt750_027.N8ReddPerdBColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ReddPerdBColumn), Value, Me.dt750_027.N8ReddPerdBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ReddPerdB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdBColumn), Me.dt750_027.N8ReddPerdBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8RitAccB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccBColumn), Me.dt750_027.N8RitAccBColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8RitAccBColumn), Value, Me.dt750_027.N8RitAccBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8RitAccB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccBColumn), Me.dt750_027.N8RitAccBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8ImpEstB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstBColumn), Me.dt750_027.N8ImpEstBColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ImpEstBColumn), Value, Me.dt750_027.N8ImpEstBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ImpEstB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstBColumn), Me.dt750_027.N8ImpEstBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8AltriB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriBColumn), Me.dt750_027.N8AltriBColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8AltriBColumn), Value, Me.dt750_027.N8AltriBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8AltriB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriBColumn), Me.dt750_027.N8AltriBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N9ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ReddPerdColumn), Me.dt750_027.N9ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N9ReddPerdColumn), Value, Me.dt750_027.N9ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N9ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ReddPerdColumn), Me.dt750_027.N9ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N9RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9RitAccColumn), Me.dt750_027.N9RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N9RitAccColumn), Value, Me.dt750_027.N9RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N9RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9RitAccColumn), Me.dt750_027.N9RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N9ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ImpEstColumn), Me.dt750_027.N9ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N9ImpEstColumn), Value, Me.dt750_027.N9ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N9ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ImpEstColumn), Me.dt750_027.N9ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Reads through this property always pass False for the flag.
        ''' </summary>
        Public Property N10ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N10ReddPerdColumn), Me.dt750_027.N10ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N10ReddPerdColumn), Value, Me.dt750_027.N10ReddPerdColumn.ColumnName)
            End Set
        End Property

    End Class

#End Region

End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' In this file N10ReddPerd is exposed only through this flagged, read-only getter. Callers
        ''' must choose the negative handling explicitly and cannot assign the field through it.
        ''' </summary>
        Public ReadOnly Property N10ReddPerd(bolNegative As Boolean) As Long
            Get
                ' The cell is fetched through the row's default indexer by DataColumn object
                ' rather than by name. The column name is passed separately, and both come from
                ' the same DataColumn, so they stay in step if the column is renamed.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N10ReddPerdColumn), Me.dt750_027.N10ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each Long field below follows one pattern: a read/write property whose getter passes
        ''' False as the negative flag, plus a read-only overload that takes the flag. TotReddPer
        ''' and TotReddPer(False) therefore return the same value, and only the True case can
        ''' differ.
        ''' </summary>
        Public Property TotReddPer() As Long
            Get
                ' False is fixed here, so code that needs the negative handling must call the
                ' overload instead of this getter.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotReddPerColumn), Me.dt750_027.TotReddPerColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                ' SetField receives the current cell value, the new value and the column name
                ' together. Any check, conversion or change tracking on assignment happens in the
                ' base class, not in this property.
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotReddPerColumn), Value, Me.dt750_027.TotReddPerColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB tells this overload apart from the read/write property by bridator Boolean argument, which
        ''' is why the two can share a name. Because it is parameterized and read-only, it cannot be
        ''' the target of an assignment.
        ''' </summary>
        Public ReadOnly Property TotReddPer(bolNegative As Boolean) As Long
            Get
                ' The flag is passed through unchanged, and bridator effect is decided entirely by
                ' GetFieldlong.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotReddPerColumn), Me.dt750_027.TotReddPerColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotRitAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotRitAccColumn), Me.dt750_027.TotRitAccColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotRitAccColumn), Value, Me.dt750_027.TotRitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotRitAcc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotRitAccColumn), Me.dt750_027.TotRitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotImpPag() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotImpPagColumn), Me.dt750_027.TotImpPagColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotImpPagColumn), Value, Me.dt750_027.TotImpPagColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpPag(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotImpPagColumn), Me.dt750_027.TotImpPagColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotAltri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotAltriColumn), Me.dt750_027.TotAltriColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotAltriColumn), Value, Me.dt750_027.TotAltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotAltri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotAltriColumn), Me.dt750_027.TotAltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N11ReddPerd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N11ReddPerdColumn), Me.dt750_027.N11ReddPerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N11ReddPerdColumn), Value, Me.dt750_027.N11ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N11ReddPerd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N11ReddPerdColumn), Me.dt750_027.N11ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N11RitAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N11RitAccColumn), Me.dt750_027.N11RitAccColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N11RitAccColumn), Value, Me.dt750_027.N11RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N11RitAcc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N11RitAccColumn), Me.dt750_027.N11RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Unlike the Long fields, SezM is read through GetFieldString, which takes no negative
        ''' flag, so there is no flagged variant of this getter.
        ''' </summary>
        Public Property SezM() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.SezMColumn), Me.dt750_027.SezMColumn.ColumnName)
            End Get
            Set(Value As String)
                ' Assigning Nothing or an empty string passes that value to SetField as is, and
                ' this property adds no conversion.
                MyBase.SetField(Of String)(Me(Me.dt750_027.SezMColumn), Value, Me.dt750_027.SezMColumn.ColumnName)
            End Set
        End Property
        Public Property TassSepAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TassSepAccColumn), Me.dt750_027.TassSepAccColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TassSepAccColumn), Value, Me.dt750_027.TassSepAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TassSepAcc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TassSepAccColumn), Me.dt750_027.TassSepAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N12() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N12Column), Me.dt750_027.N12Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N12Column), Value, Me.dt750_027.N12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N12(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N12Column), Me.dt750_027.N12Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N13daRF, N13daRG, N13daRH and N13 are separate columns. Each setter writes only bridator own
        ''' column, so changing one of them leaves the others untouched.
        ''' </summary>
        Public Property N13daRF() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRFColumn), Me.dt750_027.N13daRFColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N13daRFColumn), Value, Me.dt750_027.N13daRFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N13daRF(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRFColumn), Me.dt750_027.N13daRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N13daRG() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRGColumn), Me.dt750_027.N13daRGColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N13daRGColumn), Value, Me.dt750_027.N13daRGColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N13daRG(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRGColumn), Me.dt750_027.N13daRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N13daRH() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRHColumn), Me.dt750_027.N13daRHColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N13daRHColumn), Value, Me.dt750_027.N13daRHColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N13daRH(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRHColumn), Me.dt750_027.N13daRHColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N13 is not recomputed here when the N13da* fields change, and the Tot* fields are not
        ''' recomputed when their components change. Callers that rely on such totals must set them
        ''' themselves.
        ''' </summary>
        Public Property N13() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13Column), Me.dt750_027.N13Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N13Column), Value, Me.dt750_027.N13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N13(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13Column), Me.dt750_027.N13Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The N14 fields follow the same paired pattern. For example, N14DaRGPerd(True) and
        ''' N14DaRGPerd may return different values for the same cell, while N14DaRGPerd(False)
        ''' always equals N14DaRGPerd.
        ''' </summary>
        Public Property N14DaRGPerd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRGPerdColumn), Me.dt750_027.N14DaRGPerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRGPerdColumn), Value, Me.dt750_027.N14DaRGPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRGPerd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRGPerdColumn), Me.dt750_027.N14DaRGPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRFPerd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdColumn), Me.dt750_027.N14DaRFPerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRFPerdColumn), Value, Me.dt750_027.N14DaRFPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRFPerd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdColumn), Me.dt750_027.N14DaRFPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRFPerdIll() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIllColumn), Me.dt750_027.N14DaRFPerdIllColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRFPerdIllColumn), Value, Me.dt750_027.N14DaRFPerdIllColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRFPerdIll(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIllColumn), Me.dt750_027.N14DaRFPerdIllColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRD15Perd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRD15PerdColumn), Me.dt750_027.N14DaRD15PerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRD15PerdColumn), Value, Me.dt750_027.N14DaRD15PerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRD15Perd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRD15PerdColumn), Me.dt750_027.N14DaRD15PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRF64Perd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRF64PerdColumn), Me.dt750_027.N14DaRF64PerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRF64PerdColumn), Value, Me.dt750_027.N14DaRF64PerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRF64Perd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRF64PerdColumn), Me.dt750_027.N14DaRF64PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRG32Perd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRG32PerdColumn), Me.dt750_027.N14DaRG32PerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRG32PerdColumn), Value, Me.dt750_027.N14DaRG32PerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRG32Perd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRG32PerdColumn), Me.dt750_027.N14DaRG32PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRH10Perd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRH10PerdColumn), Me.dt750_027.N14DaRH10PerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRH10PerdColumn), Value, Me.dt750_027.N14DaRH10PerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRH10Perd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRH10PerdColumn), Me.dt750_027.N14DaRH10PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DiPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DiPeriodoColumn), Me.dt750_027.N14DiPeriodoColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DiPeriodoColumn), Value, Me.dt750_027.N14DiPeriodoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DiPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DiPeriodoColumn), Me.dt750_027.N14DiPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14Piena() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14PienaColumn), Me.dt750_027.N14PienaColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14PienaColumn), Value, Me.dt750_027.N14PienaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14Piena(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14PienaColumn), Me.dt750_027.N14PienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' In this file N14LavAut is exposed only as a read/write property, and bridator getter always
        ''' reads with the flag False.
        ''' </summary>
        Public Property N14LavAut() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14LavAutColumn), Me.dt750_027.N14LavAutColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14LavAutColumn), Value, Me.dt750_027.N14LavAutColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits DataSetBase

#Region "Nested row and table classes"

    Partial Public Class _750_027Row
        Inherits DataRowBase


        ''' <summary>
        ''' Read-only accessor with a caller-chosen sign flag. There is no parameterless read/write
        ''' form of N14LavAut alongside it, so this column cannot be written through a typed setter.
        ''' </summary>
        Public ReadOnly Property N14LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N14LavAutColumn), dt750_027.N14LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Flag column held as Short rather than Long. Unlike the amount columns, bridator getter has no
        ''' sign option and bridator setter validates the value.
        ''' </summary>
        Public Property N15RipCFC() As Short
            Get
                Return GetFieldShort(Me.Item(dt750_027.N15RipCFCColumn), dt750_027.N15RipCFCColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Value.ToString must be a substring of "0|1". For a Short only "0" and "1" pass:
                ' "10", "-1" and "01" do not match, and "|" can never come from a number. So this
                ' accepts exactly 0 and 1.
                If Not "0|1".Contains(Value.ToString) Then
                    ' On a rejected value a modal message box is shown and the setter returns
                    ' normally, with no exception. The column keeps bridator previous content, so a
                    ' caller cannot tell from the call alone that the assignment was dropped.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N15RipCFC della tabella 750_027", Value.ToString))
                Else
                    ' Only 0 or 1 reach this point, so the stored flag is always one of the values
                    ' offered by the associated combo.
                    SetField(Of Short)(Me.Item(dt750_027.N15RipCFCColumn), Value, dt750_027.N15RipCFCColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Every amount column from here on comes as an overloaded pair. The parameterless form
        ''' reads and writes, and the form taking bolNegative only reads. The parameterless getter
        ''' passes False, so N15c1 and N15c1(False) always return the same value.
        ''' </summary>
        Public Property N15c1() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c1Column), dt750_027.N15c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The amount setters store the value as given, with no range or sign check. The
                ' sign option exists only on the read side.
                SetField(Of Long)(Me.Item(dt750_027.N15c1Column), Value, dt750_027.N15c1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Calling the property with an argument selects this read-only overload, so N15c1(True) =
        ''' x does not compile. Writes must use the parameterless form.
        ''' </summary>
        Public ReadOnly Property N15c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c1Column), dt750_027.N15c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N15c2() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c2Column), dt750_027.N15c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N15c2Column), Value, dt750_027.N15c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N15c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c2Column), dt750_027.N15c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N15c3() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c3Column), dt750_027.N15c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N15c3Column), Value, dt750_027.N15c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N15c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c3Column), dt750_027.N15c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pair pattern as the N15cN columns. The column is named separately from them and is
        ''' not derived from them here.
        ''' </summary>
        Public Property N15UtiDistr_Ires() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15UtiDistr_IresColumn), dt750_027.N15UtiDistr_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N15UtiDistr_IresColumn), Value, dt750_027.N15UtiDistr_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N15UtiDistr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15UtiDistr_IresColumn), dt750_027.N15UtiDistr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N15c4() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c4Column), dt750_027.N15c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N15c4Column), Value, dt750_027.N15c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N15c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c4Column), dt750_027.N15c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N18c1 through N18c7 follow the same read/write plus signed read-only pattern, with no
        ''' cross-field checks among them.
        ''' </summary>
        Public Property N18c1() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c1Column), dt750_027.N18c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c1Column), Value, dt750_027.N18c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c1Column), dt750_027.N18c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c2() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c2Column), dt750_027.N18c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c2Column), Value, dt750_027.N18c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c2Column), dt750_027.N18c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c3() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c3Column), dt750_027.N18c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c3Column), Value, dt750_027.N18c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c3Column), dt750_027.N18c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c4() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c4Column), dt750_027.N18c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c4Column), Value, dt750_027.N18c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c4Column), dt750_027.N18c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c5() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c5Column), dt750_027.N18c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c5Column), Value, dt750_027.N18c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c5Column), dt750_027.N18c5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c6() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c6Column), dt750_027.N18c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c6Column), Value, dt750_027.N18c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c6Column), dt750_027.N18c6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c7() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c7Column), dt750_027.N18c7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c7Column), Value, dt750_027.N18c7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c7Column), dt750_027.N18c7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N22c1 and N22c2 use the same pattern. Nothing here ties their values to the N15 or N18
        ''' columns.
        ''' </summary>
        Public Property N22c1() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N22c1Column), dt750_027.N22c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N22c1Column), Value, dt750_027.N22c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N22c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N22c1Column), dt750_027.N22c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N22c2() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N22c2Column), dt750_027.N22c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N22c2Column), Value, dt750_027.N22c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N22c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N22c2Column), dt750_027.N22c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CreImp_RF, CreImp_RG, CreImp_RH and CreImp_Altro are independent columns. Setting any of
        ''' them does not change CreImp_Tot.
        ''' </summary>
        Public Property CreImp_RF() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RFColumn), dt750_027.CreImp_RFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_RFColumn), Value, dt750_027.CreImp_RFColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreImp_RF(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RFColumn), dt750_027.CreImp_RFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreImp_RG() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RGColumn), dt750_027.CreImp_RGColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_RGColumn), Value, dt750_027.CreImp_RGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreImp_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RGColumn), dt750_027.CreImp_RGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreImp_RH() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RHColumn), dt750_027.CreImp_RHColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_RHColumn), Value, dt750_027.CreImp_RHColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreImp_RH(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RHColumn), dt750_027.CreImp_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreImp_Altro() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_AltroColumn), dt750_027.CreImp_AltroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_AltroColumn), Value, dt750_027.CreImp_AltroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreImp_Altro(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_AltroColumn), dt750_027.CreImp_AltroColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CreImp_Tot is stored like any other column, and neither this setter nor the component
        ''' setters recompute it. If it must equal RF + RG + RH + Altro, for example 100 + 50 + 0 +
        ''' 25 = 175, whoever writes the components must also write the total.
        ''' </summary>
        Public Property CreImp_Tot() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_TotColumn), dt750_027.CreImp_TotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_TotColumn), Value, dt750_027.CreImp_TotColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The sign flag is applied to the stored total as read, not to a sum rebuilt from the
        ''' components.
        ''' </summary>
        Public ReadOnly Property CreImp_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_TotColumn), dt750_027.CreImp_TotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' AltriCre_RF, AltriCre_RG and AltriCre_RH have no total column in this row, unlike the
        ''' CreImp group.
        ''' </summary>
        Public Property AltriCre_RF() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RFColumn), dt750_027.AltriCre_RFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.AltriCre_RFColumn), Value, dt750_027.AltriCre_RFColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriCre_RF(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RFColumn), dt750_027.AltriCre_RFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriCre_RG() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RGColumn), dt750_027.AltriCre_RGColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.AltriCre_RGColumn), Value, dt750_027.AltriCre_RGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriCre_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RGColumn), dt750_027.AltriCre_RGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriCre_RH() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RHColumn), dt750_027.AltriCre_RHColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.AltriCre_RHColumn), Value, dt750_027.AltriCre_RHColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriCre_RH(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RHColumn), dt750_027.AltriCre_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

#End Region

End Class

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each Long amount comes as a pair: this read/write property and a read-only overload
        ''' taking bolNegative. The parameterless getter is that overload with bolNegative fixed at
        ''' False, so AltriCre_Altro() and AltriCre_Altro(False) return the same value. The setter
        ''' stores the value as given, with no range or sign check, unlike CalcPerd.
        ''' </summary>
        Public Property AltriCre_Altro() As Long
            Get
                ' The cell and the name passed to GetFieldlong both come from the same column
                ' object, so they stay in step if the column is renamed in the table definition.
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_AltroColumn), dt750_027.AltriCre_AltroColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.AltriCre_AltroColumn), value, dt750_027.AltriCre_AltroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' bolNegative is passed to GetFieldlong unchanged; there is no matching setter, so writes
        ''' always go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property AltriCre_Altro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_AltroColumn), dt750_027.AltriCre_AltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AltriCre_Tot() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_TotColumn), dt750_027.AltriCre_TotColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.AltriCre_TotColumn), value, dt750_027.AltriCre_TotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriCre_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_TotColumn), dt750_027.AltriCre_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Riten70() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Riten70Column), dt750_027.Riten70Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.Riten70Column), value, dt750_027.Riten70Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Riten70(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Riten70Column), dt750_027.Riten70Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CreImpAreeSva() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CreImpAreeSvaColumn), dt750_027.CreImpAreeSvaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.CreImpAreeSvaColumn), value, dt750_027.CreImpAreeSvaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CreImpAreeSva(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CreImpAreeSvaColumn), dt750_027.CreImpAreeSvaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RappAgenzia() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaColumn), dt750_027.RappAgenziaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.RappAgenziaColumn), value, dt750_027.RappAgenziaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RappAgenzia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaColumn), dt750_027.RappAgenziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RappAgenziaRit() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaRitColumn), dt750_027.RappAgenziaRitColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.RappAgenziaRitColumn), value, dt750_027.RappAgenziaRitColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RappAgenziaRit(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaRitColumn), dt750_027.RappAgenziaRitColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddRic() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddRicColumn), dt750_027.ReddRicColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddRicColumn), value, dt750_027.ReddRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddRicColumn), dt750_027.ReddRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSosDedEx() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ImpSosDedExColumn), dt750_027.ImpSosDedExColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ImpSosDedExColumn), value, dt750_027.ImpSosDedExColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSosDedEx(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ImpSosDedExColumn), dt750_027.ImpSosDedExColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RitAccColumn), dt750_027.RitAccColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.RitAccColumn), value, dt750_027.RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RitAccColumn), dt750_027.RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotReddEsZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddEsZFUColumn), dt750_027.TotReddEsZFUColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.TotReddEsZFUColumn), value, dt750_027.TotReddEsZFUColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotReddEsZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddEsZFUColumn), dt750_027.TotReddEsZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotReddZES() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddZESColumn), dt750_027.TotReddZESColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.TotReddZESColumn), value, dt750_027.TotReddZESColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotReddZES(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddZESColumn), dt750_027.TotReddZESColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ProvNolImbar() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ProvNolImbarColumn), dt750_027.ProvNolImbarColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ProvNolImbarColumn), value, dt750_027.ProvNolImbarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProvNolImbar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ProvNolImbarColumn), dt750_027.ProvNolImbarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property UtiliSocSem() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemColumn), dt750_027.UtiliSocSemColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.UtiliSocSemColumn), value, dt750_027.UtiliSocSemColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtiliSocSem(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemColumn), dt750_027.UtiliSocSemColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property UtiliSocSemDiCuiDed() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemDiCuiDedColumn), dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.UtiliSocSemDiCuiDedColumn), value, dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtiliSocSemDiCuiDed(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemDiCuiDedColumn), dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddDomColumn), dt750_027.ReddDomColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddDomColumn), value, dt750_027.ReddDomColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddDom(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddDomColumn), dt750_027.ReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddAgrColumn), dt750_027.ReddAgrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddAgrColumn), value, dt750_027.ReddAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddAgrColumn), dt750_027.ReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property MaggReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddDomColumn), dt750_027.MaggReddDomColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.MaggReddDomColumn), value, dt750_027.MaggReddDomColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MaggReddDom(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddDomColumn), dt750_027.MaggReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property MaggReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddAgrColumn), dt750_027.MaggReddAgrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.MaggReddAgrColumn), value, dt750_027.MaggReddAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MaggReddAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddAgrColumn), dt750_027.MaggReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CapitSoc() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CapitSocColumn), dt750_027.CapitSocColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.CapitSocColumn), value, dt750_027.CapitSocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CapitSoc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CapitSocColumn), dt750_027.CapitSocColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The only Short field in this row and the only setter that checks bridator input before
        ''' storing it.
        ''' </summary>
        Public Property CalcPerd() As Short
            Get
                ' The flag is read through GetFieldShort, which takes no bolNegative argument, so
                ' CalcPerd has no read-only overload like the Long amounts.
                Return Me.GetFieldShort(Me(dt750_027.CalcPerdColumn), dt750_027.CalcPerdColumn.ColumnName)
            End Get
            Set(value As Short)
                ' This is a substring search on the value's text, not a list lookup. A Short
                ' renders only as digits with an optional leading minus and never contains "|", so
                ' only 0 and 1 match inside "0|1", while 2, 10 or -1 fail. Adding an allowed code
                ' means extending this string, and a multi-digit code would also let bridator separate
                ' digits through: "0|1|12" would accept 2.
                If Not "0|1".Contains(value.ToString) Then
                    ' MsgBox is modal, so the assignment does not complete until the user closes
                    ' the dialog. The text cites the column and table by name.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CalcPerd della tabella 750_027", value.ToString))
                    ' A rejected value leaves the stored field unchanged and raises no exception,
                    ' so the caller sees a normal assignment; only reading CalcPerd back shows
                    ' that nothing was written.
                    Return
                End If
                ' Reached only for 0 or 1.
                Me.SetField(Me(dt750_027.CalcPerdColumn), value, dt750_027.CalcPerdColumn.ColumnName)
            End Set
        End Property
        Public Property ReddPerdOrd() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdOrdColumn), dt750_027.ReddPerdOrdColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddPerdOrdColumn), value, dt750_027.ReddPerdOrdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddPerdOrd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdOrdColumn), dt750_027.ReddPerdOrdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddPerdSempl() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdSemplColumn), dt750_027.ReddPerdSemplColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddPerdSemplColumn), value, dt750_027.ReddPerdSemplColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddPerdSempl(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdSemplColumn), dt750_027.ReddPerdSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' LavAut is the one Long amount here without a bolNegative overload, so there is no
        ''' LavAut(bolNegative) form to call.
        ''' </summary>
        Public Property LavAut() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.LavAutColumn), dt750_027.LavAutColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.LavAutColumn), value, dt750_027.LavAutColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount is exposed twice: as this read/write property and as a read-only overload
        ''' that takes bolNegative. The parameterless getter always passes False, so Perd_RH_F and
        ''' Perd_RH_F(False) return the same value.
        ''' </summary>
        Public Property Perd_RH_F() As Long
            Get
                ' The cell value and bridator column name both go to the helper. The name is read from
                ' the column object rather than written as a literal, so it follows the schema if
                ' the column is renamed.
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_FColumn), Me.dt750_027.Perd_RH_FColumn.ColumnName, False)
            End Get
            Set(value As Long)
                ' With Option Strict On, value is already a Long here. Callers holding Decimal or
                ' Double amounts must convert explicitly before assigning, and they choose the
                ' rounding themselves.
                Me.SetField(Me(Me.dt750_027.Perd_RH_FColumn), value, Me.dt750_027.Perd_RH_FColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The bolNegative form cannot be assigned to. Every write goes through the parameterless
        ''' property, so no write carries a sign choice.
        ''' </summary>
        Public ReadOnly Property Perd_RH_F(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is handed to GetFieldlong unchanged, and only that helper decides
                ' what it does to the value. The row itself never flips the sign.
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_FColumn), Me.dt750_027.Perd_RH_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RH_G() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_GColumn), Me.dt750_027.Perd_RH_GColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RH_GColumn), value, Me.dt750_027.Perd_RH_GColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RH_G(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_GColumn), Me.dt750_027.Perd_RH_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RH_D() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_DColumn), Me.dt750_027.Perd_RH_DColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RH_DColumn), value, Me.dt750_027.Perd_RH_DColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RH_D(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_DColumn), Me.dt750_027.Perd_RH_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' These accessors do not derive Res from the D, F, G or H amounts. Each column in the
        ''' group is read and written independently, so a total has to be set explicitly by whoever
        ''' computes it.
        ''' </summary>
        Public Property Perd_RH_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ResColumn), Me.dt750_027.Perd_RH_ResColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RH_ResColumn), value, Me.dt750_027.Perd_RH_ResColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RH_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ResColumn), Me.dt750_027.Perd_RH_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The RF group has a Prov column alongside D, H and Res. It follows the same Long get/set
        ''' pattern, with bridator own bolNegative overload.
        ''' </summary>
        Public Property Perd_RF_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ProvColumn), Me.dt750_027.Perd_RF_ProvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RF_ProvColumn), value, Me.dt750_027.Perd_RF_ProvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RF_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ProvColumn), Me.dt750_027.Perd_RF_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RF_D() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_DColumn), Me.dt750_027.Perd_RF_DColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RF_DColumn), value, Me.dt750_027.Perd_RF_DColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RF_D(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_DColumn), Me.dt750_027.Perd_RF_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RF_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_HColumn), Me.dt750_027.Perd_RF_HColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RF_HColumn), value, Me.dt750_027.Perd_RF_HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RF_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_HColumn), Me.dt750_027.Perd_RF_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RF_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ResColumn), Me.dt750_027.Perd_RF_ResColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RF_ResColumn), value, Me.dt750_027.Perd_RF_ResColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RF_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ResColumn), Me.dt750_027.Perd_RF_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The RG group mirrors RF: Prov, D, H and Res. Each one reads with False by default and
        ''' has a read-only bolNegative form.
        ''' </summary>
        Public Property Perd_RG_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ProvColumn), Me.dt750_027.Perd_RG_ProvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RG_ProvColumn), value, Me.dt750_027.Perd_RG_ProvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RG_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ProvColumn), Me.dt750_027.Perd_RG_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RG_D() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_DColumn), Me.dt750_027.Perd_RG_DColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RG_DColumn), value, Me.dt750_027.Perd_RG_DColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RG_D(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_DColumn), Me.dt750_027.Perd_RG_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RG_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_HColumn), Me.dt750_027.Perd_RG_HColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RG_HColumn), value, Me.dt750_027.Perd_RG_HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RG_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_HColumn), Me.dt750_027.Perd_RG_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RG_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ResColumn), Me.dt750_027.Perd_RG_ResColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RG_ResColumn), value, Me.dt750_027.Perd_RG_ResColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RG_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ResColumn), Me.dt750_027.Perd_RG_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The RS134c5 group has Prov, H and Res only, with no D, F or G column accessor. Callers
        ''' that loop over groups by letter must not assume every group has the same set.
        ''' </summary>
        Public Property Perd_RS134c5_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ProvColumn), Me.dt750_027.Perd_RS134c5_ProvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c5_ProvColumn), value, Me.dt750_027.Perd_RS134c5_ProvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RS134c5_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ProvColumn), Me.dt750_027.Perd_RS134c5_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RS134c5_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_HColumn), Me.dt750_027.Perd_RS134c5_HColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c5_HColumn), value, Me.dt750_027.Perd_RS134c5_HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RS134c5_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_HColumn), Me.dt750_027.Perd_RS134c5_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RS134c5_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ResColumn), Me.dt750_027.Perd_RS134c5_ResColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c5_ResColumn), value, Me.dt750_027.Perd_RS134c5_ResColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RS134c5_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ResColumn), Me.dt750_027.Perd_RS134c5_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' RS134c6 has the same three columns as RS134c5: Prov, H and Res.
        ''' </summary>
        Public Property Perd_RS134c6_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ProvColumn), Me.dt750_027.Perd_RS134c6_ProvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c6_ProvColumn), value, Me.dt750_027.Perd_RS134c6_ProvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RS134c6_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ProvColumn), Me.dt750_027.Perd_RS134c6_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RS134c6_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_HColumn), Me.dt750_027.Perd_RS134c6_HColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c6_HColumn), value, Me.dt750_027.Perd_RS134c6_HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RS134c6_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_HColumn), Me.dt750_027.Perd_RS134c6_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RS134c6_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ResColumn), Me.dt750_027.Perd_RS134c6_ResColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c6_ResColumn), value, Me.dt750_027.Perd_RS134c6_ResColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RS134c6_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ResColumn), Me.dt750_027.Perd_RS134c6_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RS134c7_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_ProvColumn), Me.dt750_027.Perd_RS134c7_ProvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_ProvColumn), value, Me.dt750_027.Perd_RS134c7_ProvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RS134c7_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_ProvColumn), Me.dt750_027.Perd_RS134c7_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' RS134c7 uses F and G in place of the D and H columns found in the other groups,
        ''' alongside Prov and Res.
        ''' </summary>
        Public Property Perd_RS134c7_F() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_FColumn), Me.dt750_027.Perd_RS134c7_FColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_FColumn), value, Me.dt750_027.Perd_RS134c7_FColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RS134c7_F(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_FColumn), Me.dt750_027.Perd_RS134c7_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_RS134c7_G() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_GColumn), Me.dt750_027.Perd_RS134c7_GColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_GColumn), value, Me.dt750_027.Perd_RS134c7_GColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_RS134c7_G(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_GColumn), Me.dt750_027.Perd_RS134c7_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This column is read only through the parameterless form, which always passes False to
        ''' GetFieldlong. There is no bolNegative overload for Perd_RS134c7_Res, so a call with a
        ''' Boolean argument does not compile.
        ''' </summary>
        Public Property Perd_RS134c7_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_ResColumn), Me.dt750_027.Perd_RS134c7_ResColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_ResColumn), value, Me.dt750_027.Perd_RS134c7_ResColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region "Proprieta estese di BaseClass"


#Region "Proprieta per colonna S5PerdLim"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna S5PerdLim, gestendo i casi di NULL
        ''' </summary>
        Public Property S5PerdLim As System.Int64
            Get
                ' Me(column) is the DataRow indexer, so it reads the row's current version. An
                ' empty column arrives here as DBNull.Value rather than Nothing, and a deleted row
                ' throws before GetFieldlong is reached. The column name is passed separately from
                ' the value because the helper receives only the raw object, not the column.
                Return Me.GetFieldlong(Me(Me.dt750_027.S5PerdLimColumn), _
                                        Me.dt750_027.S5PerdLimColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                ' The current cell content, the new value and the column name all go to SetField,
                ' which decides how the value is stored. This setter does no conversion or range
                ' check of bridator own, so any Int64 is passed through.
                Me.SetField(Me(Me.dt750_027.S5PerdLimColumn), _
                            value, _
                            Me.dt750_027.S5PerdLimColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna S5PerdLim
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property S5PerdLim(ByVal bolNegative As Boolean) As System.Int64
            Get
                ' This read-only overload differs from the plain property only in the flag. The
                ' parameterless getter always passes False, so S5PerdLim and S5PerdLim(False)
                ' return the same value. There is no setter on this overload, so writes always go
                ' through the parameterless property.
                Return Me.GetFieldlong(Me(Me.dt750_027.S5PerdLimColumn), _
                                        Me.dt750_027.S5PerdLimColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna CalcS6PerdPiena"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna CalcS6PerdPiena, gestendo i casi di NULL
        ''' </summary>
        Public Property CalcS6PerdPiena As System.Int16
            Get
                ' The flag columns are Int16 and use GetFieldShort. The amount columns are Int64
                ' and use GetFieldlong. Changing a column's type in the table means switching the
                ' helper and the property type together.
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcS6PerdPienaColumn), _
                                        Me.dt750_027.CalcS6PerdPienaColumn.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                ' Unlike Calc_Perd_Ires, this setter applies no range check, so any Int16 value
                ' reaches SetField unchanged.
                Me.SetField(Me(Me.dt750_027.CalcS6PerdPienaColumn), _
                            value, _
                            Me.dt750_027.CalcS6PerdPienaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Proprieta per colonna S6PerdPiena"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna S6PerdPiena, gestendo i casi di NULL
        ''' </summary>
        Public Property S6PerdPiena As System.Int64
            Get
                ' Same pairing as S5PerdLim: the plain getter passes False, and the overload below
                ' forwards the caller's flag.
                Return Me.GetFieldlong(Me(Me.dt750_027.S6PerdPienaColumn), _
                                        Me.dt750_027.S6PerdPienaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.S6PerdPienaColumn), _
                            value, _
                            Me.dt750_027.S6PerdPienaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna S6PerdPiena
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property S6PerdPiena(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S6PerdPienaColumn), _
                                        Me.dt750_027.S6PerdPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_MaggCorrRF"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_MaggCorrRF, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_MaggCorrRF As System.Int64
            Get
                ' The RS_MaggCorr and RS_Imposta pairs for RF, RG, RE and RQ80 all follow the same
                ' pattern: an Int64 read with False, a write through SetField, and a negative-read
                ' overload. A new pair added here should keep the same three members so callers
                ' can use them uniformly.
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRFColumn), _
                                        Me.dt750_027.RS_MaggCorrRFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_MaggCorrRFColumn), _
                            value, _
                            Me.dt750_027.RS_MaggCorrRFColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_MaggCorrRF
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_MaggCorrRF(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRFColumn), _
                                        Me.dt750_027.RS_MaggCorrRFColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_ImpostaRF"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_ImpostaRF, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_ImpostaRF As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRFColumn), _
                                        Me.dt750_027.RS_ImpostaRFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_ImpostaRFColumn), _
                            value, _
                            Me.dt750_027.RS_ImpostaRFColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_ImpostaRF
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_ImpostaRF(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRFColumn), _
                                        Me.dt750_027.RS_ImpostaRFColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_MaggCorrRG"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_MaggCorrRG, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_MaggCorrRG As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRGColumn), _
                                        Me.dt750_027.RS_MaggCorrRGColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_MaggCorrRGColumn), _
                            value, _
                            Me.dt750_027.RS_MaggCorrRGColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_MaggCorrRG
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_MaggCorrRG(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRGColumn), _
                                        Me.dt750_027.RS_MaggCorrRGColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_ImpostaRG"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_ImpostaRG, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_ImpostaRG As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRGColumn), _
                                        Me.dt750_027.RS_ImpostaRGColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_ImpostaRGColumn), _
                            value, _
                            Me.dt750_027.RS_ImpostaRGColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_ImpostaRG
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_ImpostaRG(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRGColumn), _
                                        Me.dt750_027.RS_ImpostaRGColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_MaggCorrRE"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_MaggCorrRE, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_MaggCorrRE As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrREColumn), _
                                        Me.dt750_027.RS_MaggCorrREColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_MaggCorrREColumn), _
                            value, _
                            Me.dt750_027.RS_MaggCorrREColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_MaggCorrRE
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_MaggCorrRE(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrREColumn), _
                                        Me.dt750_027.RS_MaggCorrREColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_ImpostaRE"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_ImpostaRE, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_ImpostaRE As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaREColumn), _
                                        Me.dt750_027.RS_ImpostaREColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_ImpostaREColumn), _
                            value, _
                            Me.dt750_027.RS_ImpostaREColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_ImpostaRE
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_ImpostaRE(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaREColumn), _
                                        Me.dt750_027.RS_ImpostaREColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_MaggCorrRQ80"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_MaggCorrRQ80, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_MaggCorrRQ80 As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRQ80Column), _
                                        Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_MaggCorrRQ80Column), _
                            value, _
                            Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_MaggCorrRQ80
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_MaggCorrRQ80(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRQ80Column), _
                                        Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_ImpostaRQ80"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_ImpostaRQ80, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_ImpostaRQ80 As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRQ80Column), _
                                        Me.dt750_027.RS_ImpostaRQ80Column.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_ImpostaRQ80Column), _
                            value, _
                            Me.dt750_027.RS_ImpostaRQ80Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_ImpostaRQ80
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_ImpostaRQ80(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRQ80Column), _
                                        Me.dt750_027.RS_ImpostaRQ80Column.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Calc_Perd_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Calc_Perd_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Calc_Perd_Ires As System.Int16
            Get
                ' Like CalcS6PerdPiena, this flag is read through GetFieldShort, which has no
                ' bolNegative argument. Only the Int64 amounts have a negative-read overload.
                Return Me.GetFieldShort(Me(Me.dt750_027.Calc_Perd_IresColumn), _
                                        Me.dt750_027.Calc_Perd_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                ' Value.ToString of an Int16 yields only digits and possibly a minus sign, so the
                ' only substrings of "0|1|2" it can match are "0", "1" and "2". For example, 12
                ' gives "12" and -1 gives "-1", and neither appears in the string. Any value other
                ' than 0, 1 or 2 therefore takes the message branch. If a new allowed code is
                ' added, the literal must change too.
                If Not ("0|1|2".Contains(Value.ToString)) Then

                    ' An out-of-range value does not throw. The setter shows a modal message box
                    ' and returns, so the column keeps bridator previous value and the caller carries
                    ' on as if the assignment had worked. MsgBox needs an interactive session to
                    ' be dismissed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Perd_Ires della tabella 750_027", _
                                Value.ToString))

                Else

                    ' This line is reached only for 0, 1 or 2, so the column never receives any
                    ' other value through this property.
                    Me.SetField(Me(Me.dt750_027.Calc_Perd_IresColumn), _
                                value, _
                                Me.dt750_027.Calc_Perd_IresColumn.ColumnName)
                End If
            End Set
        End Property
#End Region

#Region "Proprieta per colonna Perd_RedditiD_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiD_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiD_Ires As System.Int64
            Get
                ' The Perd_Redditi, Perd_NoLimit and Perd_RH amount columns repeat the Int64
                ' pattern. Each reads bridator own column object from dt750_027, so copying a region
                ' means renaming the column in all five places: two in the getter, two in the
                ' setter and two in the overload, all of which must name the same column.
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiD_IresColumn), _
                                        Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiD_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiD_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiD_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiD_IresColumn), _
                                        Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RedditiH_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiH_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiH_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiH_IresColumn), _
                                        Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiH_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiH_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiH_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiH_IresColumn), _
                                        Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RedditiJ_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiJ_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiJ_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiJ_IresColumn), _
                                        Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiJ_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiJ_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiJ_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiJ_IresColumn), _
                                        Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RedditiF_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiF_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiF_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiF_IresColumn), _
                                        Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiF_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiF_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiF_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiF_IresColumn), _
                                        Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RedditiG_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiG_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiG_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiG_IresColumn), _
                                        Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiG_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiG_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiG_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiG_IresColumn), _
                                        Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_NoLimitF_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_NoLimitF_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_NoLimitF_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitF_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitF_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_NoLimitF_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_NoLimitF_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitF_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_NoLimitG_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_NoLimitG_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_NoLimitG_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitG_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitG_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_NoLimitG_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_NoLimitG_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitG_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_NoLimitH_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_NoLimitH_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_NoLimitH_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitH_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitH_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_NoLimitH_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_NoLimitH_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitH_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RH_Prov_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RH_Prov_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RH_Prov_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_Prov_IresColumn), _
                                        Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RH_Prov_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RH_Prov_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RH_Prov_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                ' The overload forwards bolNegative unchanged, so reading Perd_RH_Prov_Ires(True)
                ' and Perd_RH_Prov_Ires(False) never alters the stored value. Only the returned
                ' figure differs.
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_Prov_IresColumn), _
                                        Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RH_F_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RH_F_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RH_F_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_F_IresColumn), _
                                        Me.dt750_027.Perd_RH_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RH_F_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RH_F_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RH_F_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RH_F_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_F_IresColumn), _
                                        Me.dt750_027.Perd_RH_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#End Region

    End Class

End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Each amount is exposed twice under one name: this read/write property and a read-only
        ''' overload that takes bolNegative. VB chooses between them by argument count, so a call
        ''' with no argument always reaches this form. New amounts should follow the same pair
        ''' pattern so callers can treat every column alike.
        ''' </summary>
        Public Property Perd_RH_G_Ires As Long
            Get
                ' The plain getter always passes False for the sign option. Reading Perd_RH_G_Ires
                ' is therefore the same as reading Perd_RH_G_Ires(False). If the default ever
                ' changes, it has to change in every plain getter, or the amounts will disagree on
                ' sign handling.
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_G_IresColumn), Me.dt750_027.Perd_RH_G_IresColumn.ColumnName, False)
            End Get
            Set
                ' Each call names bridator column twice: once to fetch the current cell through Me.Item
                ' and once for ColumnName. Both must refer to the same ...Column property.
                ' Otherwise the helper gets the value of one column labelled with the name of
                ' another. The name is read from the column at run time, so renaming the column in
                ' the table needs no edit here.
                Me.SetField(Me.Item(Me.dt750_027.Perd_RH_G_IresColumn), value, Me.dt750_027.Perd_RH_G_IresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' There is no setter that takes a sign option, so writes always go through the
        ''' parameterless property. The flag is forwarded unchanged, and bridator effect on the returned
        ''' value is decided by GetFieldlong, not by this row.
        ''' </summary>
        Public ReadOnly Property Perd_RH_G_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_G_IresColumn), Me.dt750_027.Perd_RH_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RH group has G, D and Res columns but no Prov column, unlike the RF and RG groups
        ''' that follow. Code that walks the groups generically must not expect a Perd_RH_Prov_Ires
        ''' accessor.
        ''' </summary>
        Public Property Perd_RH_D_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_D_IresColumn), Me.dt750_027.Perd_RH_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RH_D_IresColumn), value, Me.dt750_027.Perd_RH_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_D_IresColumn), Me.dt750_027.Perd_RH_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Res is the last accessor pair of every group in this row. Keeping that order makes a
        ''' missing or extra column easy to spot when a group is extended.
        ''' </summary>
        Public Property Perd_RH_Res_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_Res_IresColumn), Me.dt750_027.Perd_RH_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RH_Res_IresColumn), value, Me.dt750_027.Perd_RH_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_Res_IresColumn), Me.dt750_027.Perd_RH_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RF group has four amounts: Prov, D, H and Res.
        ''' </summary>
        Public Property Perd_RF_Prov_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_Prov_IresColumn), Me.dt750_027.Perd_RF_Prov_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RF_Prov_IresColumn), value, Me.dt750_027.Perd_RF_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_Prov_IresColumn), Me.dt750_027.Perd_RF_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_D_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_D_IresColumn), Me.dt750_027.Perd_RF_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RF_D_IresColumn), value, Me.dt750_027.Perd_RF_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_D_IresColumn), Me.dt750_027.Perd_RF_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_H_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_H_IresColumn), Me.dt750_027.Perd_RF_H_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RF_H_IresColumn), value, Me.dt750_027.Perd_RF_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_H_IresColumn), Me.dt750_027.Perd_RF_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Res_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_Res_IresColumn), Me.dt750_027.Perd_RF_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RF_Res_IresColumn), value, Me.dt750_027.Perd_RF_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_Res_IresColumn), Me.dt750_027.Perd_RF_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RG group uses the same four suffixes as RF: Prov, D, H and Res. Bridator accessors mirror
        ''' RF line for line apart from the column.
        ''' </summary>
        Public Property Perd_RG_Prov_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_Prov_IresColumn), Me.dt750_027.Perd_RG_Prov_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RG_Prov_IresColumn), value, Me.dt750_027.Perd_RG_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_Prov_IresColumn), Me.dt750_027.Perd_RG_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_D_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_D_IresColumn), Me.dt750_027.Perd_RG_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RG_D_IresColumn), value, Me.dt750_027.Perd_RG_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_D_IresColumn), Me.dt750_027.Perd_RG_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_H_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_H_IresColumn), Me.dt750_027.Perd_RG_H_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RG_H_IresColumn), value, Me.dt750_027.Perd_RG_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_H_IresColumn), Me.dt750_027.Perd_RG_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Res_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_Res_IresColumn), Me.dt750_027.Perd_RG_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RG_Res_IresColumn), value, Me.dt750_027.Perd_RG_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_Res_IresColumn), Me.dt750_027.Perd_RG_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c5 group has only Prov, H and Res, with no D column. Bridator names end in _I rather
        ''' than _Ires. The property name and the ...Column name must keep that exact spelling,
        ''' because nothing else links them.
        ''' </summary>
        Public Property Perd_RS134c5_Prov_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_Prov_IColumn), Me.dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c5_Prov_IColumn), value, Me.dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_Prov_IColumn), Me.dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_H_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_H_IColumn), Me.dt750_027.Perd_RS134c5_H_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c5_H_IColumn), value, Me.dt750_027.Perd_RS134c5_H_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_H_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_H_IColumn), Me.dt750_027.Perd_RS134c5_H_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_Res_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_Res_IColumn), Me.dt750_027.Perd_RS134c5_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c5_Res_IColumn), value, Me.dt750_027.Perd_RS134c5_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_Res_IColumn), Me.dt750_027.Perd_RS134c5_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c6 group repeats the RS134c5 layout (Prov, H, Res) against bridator own columns.
        ''' Copying a pair from c5 means replacing the column in all three places: the getter, the
        ''' setter and the overload.
        ''' </summary>
        Public Property Perd_RS134c6_Prov_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_Prov_IColumn), Me.dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c6_Prov_IColumn), value, Me.dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_Prov_IColumn), Me.dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_H_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_H_IColumn), Me.dt750_027.Perd_RS134c6_H_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c6_H_IColumn), value, Me.dt750_027.Perd_RS134c6_H_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_H_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_H_IColumn), Me.dt750_027.Perd_RS134c6_H_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Res_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_Res_IColumn), Me.dt750_027.Perd_RS134c6_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c6_Res_IColumn), value, Me.dt750_027.Perd_RS134c6_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_Res_IColumn), Me.dt750_027.Perd_RS134c6_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c7 group has F and G columns where the c5 and c6 groups have H. It holds four
        ''' amounts: Prov, F, G and Res.
        ''' </summary>
        Public Property Perd_RS134c7_Prov_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_Prov_IColumn), Me.dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c7_Prov_IColumn), value, Me.dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_Prov_IColumn), Me.dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_F_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_F_IColumn), Me.dt750_027.Perd_RS134c7_F_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c7_F_IColumn), value, Me.dt750_027.Perd_RS134c7_F_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_F_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_F_IColumn), Me.dt750_027.Perd_RS134c7_F_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_G_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_G_IColumn), Me.dt750_027.Perd_RS134c7_G_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c7_G_IColumn), value, Me.dt750_027.Perd_RS134c7_G_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_G_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_G_IColumn), Me.dt750_027.Perd_RS134c7_G_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This is the last amount in the row, and like the others it reads and writes a Long.
        ''' </summary>
        Public Property Perd_RS134c7_Res_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_Res_IColumn), Me.dt750_027.Perd_RS134c7_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c7_Res_IColumn), value, Me.dt750_027.Perd_RS134c7_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_Res_IColumn), Me.dt750_027.Perd_RS134c7_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits DataSetBase


    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount comes in two forms. This one can be read and written, and bridator getter
        ''' always passes False as the negative flag. The other is a read-only overload that
        ''' takes bolNegative. VB picks between them by argument count.
        ''' </summary>
        Public Property N16Somme() As Long
            Get
                ' Me(column) returns the cell's current ADO.NET value as an Object, which may
                ' be DBNull. Turning it into a Long is left to GetFieldlong, which also gets
                ' the column name and the flag.
                Return GetFieldlong(Me(Me.dt750_027.N16SommeColumn), Me.dt750_027.N16SommeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The current cell value, the new value and the column name are all handed to
                ' SetField. Every setter in this class writes this way rather than assigning
                ' through the row indexer, and new fields should keep the same call shape.
                SetField(Me(Me.dt750_027.N16SommeColumn), Value, Me.dt750_027.N16SommeColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only, so writes go only through the parameterless form. The
        ''' flag is passed through unchanged, which means N16Somme(False) goes through the same
        ''' call as N16Somme.
        ''' </summary>
        Public ReadOnly Property N16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16SommeColumn), Me.dt750_027.N16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as N16Somme, but on bridator own column. Writing one amount never touches
        ''' another column of the row.
        ''' </summary>
        Public Property N16Contr() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16ContrColumn), Me.dt750_027.N16ContrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16ContrColumn), Value, Me.dt750_027.N16ContrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16ContrColumn), Me.dt750_027.N16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16Inden() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16IndenColumn), Me.dt750_027.N16IndenColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16IndenColumn), Value, Me.dt750_027.N16IndenColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16IndenColumn), Me.dt750_027.N16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16Enasarco() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16EnasarcoColumn), Me.dt750_027.N16EnasarcoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16EnasarcoColumn), Value, Me.dt750_027.N16EnasarcoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16EnasarcoColumn), Me.dt750_027.N16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16c1() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16c1Column), Me.dt750_027.N16c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16c1Column), Value, Me.dt750_027.N16c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16c1Column), Me.dt750_027.N16c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16c2() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16c2Column), Me.dt750_027.N16c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16c2Column), Value, Me.dt750_027.N16c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16c2Column), Me.dt750_027.N16c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N17MutuiAgr and N17MutuiAgrNew are separate columns. Setting one leaves the other as
        ''' it was, so a caller that needs both must set each one.
        ''' </summary>
        Public Property N17MutuiAgr() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiAgrColumn), Me.dt750_027.N17MutuiAgrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17MutuiAgrColumn), Value, Me.dt750_027.N17MutuiAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiAgrColumn), Me.dt750_027.N17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Reads and writes only N17MutuiAgrNewColumn, and the same two-form pattern applies
        ''' here.
        ''' </summary>
        Public Property N17MutuiAgrNew() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewColumn), Me.dt750_027.N17MutuiAgrNewColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17MutuiAgrNewColumn), Value, Me.dt750_027.N17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewColumn), Me.dt750_027.N17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiImm() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiImmColumn), Me.dt750_027.N17MutuiImmColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17MutuiImmColumn), Value, Me.dt750_027.N17MutuiImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiImm(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiImmColumn), Me.dt750_027.N17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiMan() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiManColumn), Me.dt750_027.N17MutuiManColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17MutuiManColumn), Value, Me.dt750_027.N17MutuiManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiMan(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiManColumn), Me.dt750_027.N17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17Spese() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17SpeseColumn), Me.dt750_027.N17SpeseColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17SpeseColumn), Value, Me.dt750_027.N17SpeseColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17Spese(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17SpeseColumn), Me.dt750_027.N17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogStudio() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogStudioColumn), Me.dt750_027.N17ErogStudioColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogStudioColumn), Value, Me.dt750_027.N17ErogStudioColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogStudio(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogStudioColumn), Me.dt750_027.N17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogSpett() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogSpettColumn), Me.dt750_027.N17ErogSpettColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogSpettColumn), Value, Me.dt750_027.N17ErogSpettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSpett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogSpettColumn), Me.dt750_027.N17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogMusic() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogMusicColumn), Me.dt750_027.N17ErogMusicColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogMusicColumn), Value, Me.dt750_027.N17ErogMusicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogMusic(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogMusicColumn), Me.dt750_027.N17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogSocc() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogSoccColumn), Me.dt750_027.N17ErogSoccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogSoccColumn), Value, Me.dt750_027.N17ErogSoccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSocc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogSoccColumn), Me.dt750_027.N17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogVenezia() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaColumn), Me.dt750_027.N17ErogVeneziaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogVeneziaColumn), Value, Me.dt750_027.N17ErogVeneziaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogVenezia(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaColumn), Me.dt750_027.N17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogCalamStraord() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraordColumn), Me.dt750_027.N17ErogCalamStraordColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogCalamStraordColumn), Value, Me.dt750_027.N17ErogCalamStraordColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalamStraord(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraordColumn), Me.dt750_027.N17ErogCalamStraordColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17AltriOneri() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17AltriOneriColumn), Me.dt750_027.N17AltriOneriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17AltriOneriColumn), Value, Me.dt750_027.N17AltriOneriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17AltriOneriColumn), Me.dt750_027.N17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N17Verde and N17VerdeCond are stored in separate columns. Neither property reads or
        ''' changes the other.
        ''' </summary>
        Public Property N17Verde() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17VerdeColumn), Me.dt750_027.N17VerdeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17VerdeColumn), Value, Me.dt750_027.N17VerdeColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Passing True or False here changes only the flag given to GetFieldlong. The column
        ''' read is the same as in the read-write form above.
        ''' </summary>
        Public ReadOnly Property N17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17VerdeColumn), Me.dt750_027.N17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17VerdeCond() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17VerdeCondColumn), Me.dt750_027.N17VerdeCondColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17VerdeCondColumn), Value, Me.dt750_027.N17VerdeCondColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17VerdeCondColumn), Me.dt750_027.N17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogONLUS() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogONLUSColumn), Me.dt750_027.N17ErogONLUSColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogONLUSColumn), Value, Me.dt750_027.N17ErogONLUSColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogONLUSColumn), Me.dt750_027.N17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogOV() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogOVColumn), Me.dt750_027.N17ErogOVColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogOVColumn), Value, Me.dt750_027.N17ErogOVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogOVColumn), Me.dt750_027.N17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N17c1 has only the read-write form. No bolNegative overload exists for this name, so
        ''' every read through it passes False.
        ''' </summary>
        Public Property N17c1() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17c1Column), Me.dt750_027.N17c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17c1Column), Value, Me.dt750_027.N17c1Column.ColumnName)
            End Set
        End Property


    End Class
End Class

Partial Public Class ds750_027
  Inherits DataSetBase

  Partial Public Class _750_027Row
    Inherits DataRowBase

    ''' <summary>
    ''' This is a sign-aware read of the N17c1 column. The flag goes straight to GetFieldlong, which
    ''' decides how the sign is applied, and the read never changes the cell.
    ''' </summary>
    Public ReadOnly Property N17c1(bolNegative As Boolean) As Long
      Get
        ' Me(column) passes the raw cell object, which is DBNull.Value when the cell is empty.
        ' Turning that into a Long is left to the base helper.
        Return MyBase.GetFieldlong(Me(dt750_027.N17c1Column), dt750_027.N17c1Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' This is the plain read-write view of the cell. VB picks between this and the indexed
    ''' overload by argument list: N17c2 selects this one and N17c2(True) the sign-aware one.
    ''' </summary>
    Public Property N17c2 As Long
      Get
        ' The plain read is the sign-aware read with the flag fixed to False, so N17c2 and
        ' N17c2(False) always return the same value. Keep the two calls in step if the helper's
        ' arguments change.
        Return MyBase.GetFieldlong(Me(dt750_027.N17c2Column), dt750_027.N17c2Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        ' Writes store the given value, and there is no sign-aware setter. Writing back what
        ' N17c2(True) returned stores that result, not necessarily what the cell held before.
        SetField(Of Long)(Me(dt750_027.N17c2Column), Value, dt750_027.N17c2Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This overload has no setter, so assignments must go through the plain property above.
    ''' </summary>
    Public ReadOnly Property N17c2(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c2Column), dt750_027.N17c2Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Each numbered cell repeats the same pattern: a read-write property with the flag fixed to
    ''' False, plus a read-only overload that takes the flag. All of them must name the same column,
    ''' both as the indexed cell and as the column name passed to the helper.
    ''' </summary>
    Public Property N17c3 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c3Column), dt750_027.N17c3Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c3Column), Value, dt750_027.N17c3Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c3(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c3Column), dt750_027.N17c3Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property N17c4 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c4Column), dt750_027.N17c4Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c4Column), Value, dt750_027.N17c4Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c4(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c4Column), dt750_027.N17c4Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c5 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c5Column), dt750_027.N17c5Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c5Column), Value, dt750_027.N17c5Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c5(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c5Column), dt750_027.N17c5Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c6 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c6Column), dt750_027.N17c6Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c6Column), Value, dt750_027.N17c6Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c6(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c6Column), dt750_027.N17c6Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c7 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c7Column), dt750_027.N17c7Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c7Column), Value, dt750_027.N17c7Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c7(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c7Column), dt750_027.N17c7Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c8 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c8Column), dt750_027.N17c8Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c8Column), Value, dt750_027.N17c8Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c8(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c8Column), dt750_027.N17c8Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c9 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c9Column), dt750_027.N17c9Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c9Column), Value, dt750_027.N17c9Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c9(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c9Column), dt750_027.N17c9Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c10 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c10Column), dt750_027.N17c10Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c10Column), Value, dt750_027.N17c10Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c10(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c10Column), dt750_027.N17c10Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c11 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c11Column), dt750_027.N17c11Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c11Column), Value, dt750_027.N17c11Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c11(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c11Column), dt750_027.N17c11Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c12 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c12Column), dt750_027.N17c12Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c12Column), Value, dt750_027.N17c12Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c12(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c12Column), dt750_027.N17c12Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c13 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c13Column), dt750_027.N17c13Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c13Column), Value, dt750_027.N17c13Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c13(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c13Column), dt750_027.N17c13Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c14 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c14Column), dt750_027.N17c14Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c14Column), Value, dt750_027.N17c14Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c14(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c14Column), dt750_027.N17c14Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c15 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c15Column), dt750_027.N17c15Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c15Column), Value, dt750_027.N17c15Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c15(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c15Column), dt750_027.N17c15Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c16 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c16Column), dt750_027.N17c16Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c16Column), Value, dt750_027.N17c16Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c16(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c16Column), dt750_027.N17c16Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c17 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c17Column), dt750_027.N17c17Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c17Column), Value, dt750_027.N17c17Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c17(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c17Column), dt750_027.N17c17Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c18 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c18Column), dt750_027.N17c18Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c18Column), Value, dt750_027.N17c18Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c18(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c18Column), dt750_027.N17c18Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c19 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c19Column), dt750_027.N17c19Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c19Column), Value, dt750_027.N17c19Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c19(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c19Column), dt750_027.N17c19Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' This counter is a Short, unlike the Long cells around it, so the setter only takes values
    ''' from -32768 to 32767. Converting a larger count, such as CShort(32768), throws
    ''' OverflowException by default before the setter is reached.
    ''' </summary>
    Public Property NumModRN17_11_19A As Short
      Get
        ' The Short helper takes no sign flag, so this counter has a single plain read.
        Return MyBase.GetFieldShort(Me(dt750_027.NumModRN17_11_19AColumn), dt750_027.NumModRN17_11_19AColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        ' The type argument is Short here, not Long. A copy of a neighbouring cell's setter would
        ' need this changed along with the property type.
        SetField(Of Short)(Me(dt750_027.NumModRN17_11_19AColumn), Value, dt750_027.NumModRN17_11_19AColumn.ColumnName)
      End Set
    End Property
    Public Property N17c20 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c20Column), dt750_027.N17c20Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c20Column), Value, dt750_027.N17c20Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c20(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c20Column), dt750_027.N17c20Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c21 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c21Column), dt750_027.N17c21Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c21Column), Value, dt750_027.N17c21Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c21(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c21Column), dt750_027.N17c21Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c22 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c22Column), dt750_027.N17c22Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c22Column), Value, dt750_027.N17c22Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c22(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c22Column), dt750_027.N17c22Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c23 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c23Column), dt750_027.N17c23Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c23Column), Value, dt750_027.N17c23Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c23(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c23Column), dt750_027.N17c23Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c24 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c24Column), dt750_027.N17c24Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c24Column), Value, dt750_027.N17c24Column.ColumnName)
      End Set
    End Property


  End Class

End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This field has only the flagged read, with no setter and no unflagged getter. It cannot
        ''' be written through this row class, and every caller must state the sign choice.
        ''' </summary>
        Public ReadOnly Property N19c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N19c4Column), Me.dt750_027.N19c4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text fields go through GetFieldString and have no sign overload. The column name is
        ''' taken from the column object on each call, so renaming a column in the table keeps these
        ''' accessors in step.
        ''' </summary>
        Public Property N19c5() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N19c5Column), Me.dt750_027.N19c5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dt750_027.N19c5Column), Value, Me.dt750_027.N19c5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The unflagged getter always passes False. A caller that needs the other sign treatment
        ''' must use the overload below, which reads the same column.
        ''' </summary>
        Public Property N19c6() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N19c6Column), Me.dt750_027.N19c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N19c6Column), Value, Me.dt750_027.N19c6Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This reads the same column as the read-write N19c6 above. VB picks this overload only
        ''' when an argument is supplied. The setter passes no flag, so bolNegative only affects how
        ''' the stored value is read back, never how it is written.
        ''' </summary>
        Public ReadOnly Property N19c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N19c6Column), Me.dt750_027.N19c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' In the N19 and N20 groups, the fields ending in c1, c3 and c5 are text, and those ending
        ''' in c2, c4 and c6 are Long with a sign overload. Changing a column's type means changing
        ''' every accessor that reads or writes it.
        ''' </summary>
        Public Property N20c1() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N20c1Column), Me.dt750_027.N20c1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dt750_027.N20c1Column), Value, Me.dt750_027.N20c1Column.ColumnName)
            End Set
        End Property
        Public Property N20c2() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c2Column), Me.dt750_027.N20c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N20c2Column), Value, Me.dt750_027.N20c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N20c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c2Column), Me.dt750_027.N20c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N20c3() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N20c3Column), Me.dt750_027.N20c3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dt750_027.N20c3Column), Value, Me.dt750_027.N20c3Column.ColumnName)
            End Set
        End Property
        Public Property N20c4() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c4Column), Me.dt750_027.N20c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N20c4Column), Value, Me.dt750_027.N20c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N20c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c4Column), Me.dt750_027.N20c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N20c5() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N20c5Column), Me.dt750_027.N20c5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dt750_027.N20c5Column), Value, Me.dt750_027.N20c5Column.ColumnName)
            End Set
        End Property
        Public Property N20c6() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c6Column), Me.dt750_027.N20c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N20c6Column), Value, Me.dt750_027.N20c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N20c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c6Column), Me.dt750_027.N20c6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N21() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N21Column), Me.dt750_027.N21Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N21Column), Value, Me.dt750_027.N21Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N21(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N21Column), Me.dt750_027.N21Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N21c2() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N21c2Column), Me.dt750_027.N21c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N21c2Column), Value, Me.dt750_027.N21c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N21c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N21c2Column), Me.dt750_027.N21c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N23() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N23Column), Me.dt750_027.N23Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N23Column), Value, Me.dt750_027.N23Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N23(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N23Column), Me.dt750_027.N23Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N24() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N24Column), Me.dt750_027.N24Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N24Column), Value, Me.dt750_027.N24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N24(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N24Column), Me.dt750_027.N24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N25() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N25Column), Me.dt750_027.N25Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N25Column), Value, Me.dt750_027.N25Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N25(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N25Column), Me.dt750_027.N25Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N26c1() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c1Column), Me.dt750_027.N26c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c1Column), Value, Me.dt750_027.N26c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c1Column), Me.dt750_027.N26c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c2() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c2Column), Me.dt750_027.N26c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c2Column), Value, Me.dt750_027.N26c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c2Column), Me.dt750_027.N26c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c3() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c3Column), Me.dt750_027.N26c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c3Column), Value, Me.dt750_027.N26c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c3Column), Me.dt750_027.N26c3Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N26c4_DaSP and N26c4_Altri are stored in separate columns. Nothing here adds them into
        ''' N26c4, so updating either one leaves N26c4 unchanged until a caller sets it.
        ''' </summary>
        Public Property N26c4_DaSP() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4_DaSPColumn), Me.dt750_027.N26c4_DaSPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c4_DaSPColumn), Value, Me.dt750_027.N26c4_DaSPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c4_DaSP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4_DaSPColumn), Me.dt750_027.N26c4_DaSPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c4_Altri() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4_AltriColumn), Me.dt750_027.N26c4_AltriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c4_AltriColumn), Value, Me.dt750_027.N26c4_AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c4_Altri(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4_AltriColumn), Me.dt750_027.N26c4_AltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N26c4 has bridator own column and is not computed from N26c4_DaSP or N26c4_Altri. Bridator setter
        ''' overwrites the stored value even if it disagrees with those two fields.
        ''' </summary>
        Public Property N26c4() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4Column), Me.dt750_027.N26c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c4Column), Value, Me.dt750_027.N26c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4Column), Me.dt750_027.N26c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c5() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c5Column), Me.dt750_027.N26c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c5Column), Value, Me.dt750_027.N26c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c5Column), Me.dt750_027.N26c5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N26DiCui60 and N26DiCui30 are also separate stored columns. This class does not tie them
        ''' to N26c5 or to any other field.
        ''' </summary>
        Public Property N26DiCui60() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26DiCui60Column), Me.dt750_027.N26DiCui60Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26DiCui60Column), Value, Me.dt750_027.N26DiCui60Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui60(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26DiCui60Column), Me.dt750_027.N26DiCui60Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui30() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26DiCui30Column), Me.dt750_027.N26DiCui30Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26DiCui30Column), Value, Me.dt750_027.N26DiCui30Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui30(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26DiCui30Column), Me.dt750_027.N26DiCui30Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c6() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c6Column), Me.dt750_027.N26c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c6Column), Value, Me.dt750_027.N26c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c6Column), Me.dt750_027.N26c6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c7() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c7Column), Me.dt750_027.N26c7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c7Column), Value, Me.dt750_027.N26c7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c7Column), Me.dt750_027.N26c7Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is the only Short field and the only numeric field without a sign overload. Any
        ''' conversion to Short happens at the caller, before SetField sees the value.
        ''' </summary>
        Public Property NumRighiS41() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_027.NumRighiS41Column), Me.dt750_027.NumRighiS41Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me.Item(Me.dt750_027.NumRighiS41Column), Value, Me.dt750_027.NumRighiS41Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' A whole-number amount that is never cast directly from the cell. Conversion, including
        ''' what an empty or DBNull cell yields, is left to GetFieldlong and SetField, and every
        ''' Long property below follows the same rules.
        ''' </summary>
        Public Overloads Property RJ_ACE() As Long
            Get
                ' The raw cell goes into a local so that one object can be handed to the helper
                ' and then stored back into the same column.
                Dim obj As Object = Me(Me.dt750_027.RJ_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RJ_ACEColumn.ColumnName)
                ' The getter always assigns the column after reading, so every read is also a
                ' write. It raises ColumnChanging and ColumnChanged, and fails wherever a write to
                ' this column would fail. This store must stay after the helper call so that the
                ' cell receives whatever obj holds once the helper returns.
                Me(Me.dt750_027.RJ_ACEColumn) = obj
                ' DataTable supports concurrent readers but not concurrent writers. Because this
                ' read writes, concurrent reads of the same row need the same locking as writes.
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                ' The current cell goes to the helper together with the new value, so the helper
                ' sees both the old and the new amount.
                Dim obj As Object = Me(Me.dt750_027.RJ_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RJ_ACEColumn.ColumnName)
                ' The column receives obj, not Value, so the stored cell is whatever obj holds
                ' after SetField returns.
                Me(Me.dt750_027.RJ_ACEColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload chosen when a flag is passed. A call like RJ_ACE(True) = x does not
        ''' compile, so values are always written through the parameterless setter.
        ''' </summary>
        Public Overloads ReadOnly Property RJ_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RJ_ACEColumn)
                ' Only GetFieldlong interprets bolNegative. The cell is written back the same way
                ' whichever flag is passed.
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RJ_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RJ_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. Reading it still reassigns the column.
        ''' </summary>
        Public Overloads Property RF_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RF_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RF_ACEColumn.ColumnName)
                Me(Me.dt750_027.RF_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RF_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RF_ACEColumn.ColumnName)
                Me(Me.dt750_027.RF_ACEColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Same as the RJ_ACE flag overload: the flag goes only to GetFieldlong, and there is no
        ''' matching setter.
        ''' </summary>
        Public Overloads ReadOnly Property RF_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RF_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RF_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RF_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RG_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RG_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RG_ACEColumn.ColumnName)
                Me(Me.dt750_027.RG_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RG_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RG_ACEColumn.ColumnName)
                Me(Me.dt750_027.RG_ACEColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RG_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RG_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RG_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RG_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RH_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RH_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RH_ACEColumn.ColumnName)
                Me(Me.dt750_027.RH_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RH_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RH_ACEColumn.ColumnName)
                Me(Me.dt750_027.RH_ACEColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RH_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RH_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RH_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RH_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RD_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RD_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RD_ACEColumn.ColumnName)
                Me(Me.dt750_027.RD_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RD_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RD_ACEColumn.ColumnName)
                Me(Me.dt750_027.RD_ACEColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RD_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RD_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RD_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RD_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. The value is stored as given and is not
        ''' computed from the other columns here.
        ''' </summary>
        Public Overloads Property TotUtil() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.TotUtilColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.TotUtilColumn.ColumnName)
                Me(Me.dt750_027.TotUtilColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.TotUtilColumn)
                Me.SetField(obj, Value, Me.dt750_027.TotUtilColumn.ColumnName)
                Me(Me.dt750_027.TotUtilColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property TotUtil(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.TotUtilColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.TotUtilColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.TotUtilColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. Nothing in this row keeps it in step with
        ''' the other ACE columns, so callers must set it themselves.
        ''' </summary>
        Public Overloads Property Residuo_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.Residuo_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.Residuo_ACEColumn.ColumnName)
                Me(Me.dt750_027.Residuo_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.Residuo_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.Residuo_ACEColumn.ColumnName)
                Me(Me.dt750_027.Residuo_ACEColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property Residuo_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.Residuo_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.Residuo_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.Residuo_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' A count, not an amount. It is read with GetFieldShort and has no negative-flag overload.
        ''' As a Short it holds -32768 to 32767, so a caller passing 40000 gets an OverflowException
        ''' when the value is narrowed, before the setter runs.
        ''' </summary>
        Public Overloads Property NumModStartup() As Short
            Get
                Dim obj As Object = Me(Me.dt750_027.NumModStartupColumn)
                ' The helper result is returned without the Long path, so this value never goes
                ' through GetFieldlong.
                Dim objTmp = Me.GetFieldShort(obj, dt750_027.NumModStartupColumn.ColumnName)
                Me(Me.dt750_027.NumModStartupColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Short)
                Dim obj As Object = Me(Me.dt750_027.NumModStartupColumn)
                Me.SetField(obj, Value, Me.dt750_027.NumModStartupColumn.ColumnName)
                Me(Me.dt750_027.NumModStartupColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. Nothing in this row links it to
        ''' NumModStartup or S124TotInv.
        ''' </summary>
        Public Overloads Property S124DetrTotStartUp() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124DetrTotStartUpColumn.ColumnName)
                Me(Me.dt750_027.S124DetrTotStartUpColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpColumn)
                Me.SetField(obj, Value, Me.dt750_027.S124DetrTotStartUpColumn.ColumnName)
                Me(Me.dt750_027.S124DetrTotStartUpColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property S124DetrTotStartUp(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124DetrTotStartUpColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S124DetrTotStartUpColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property S124DetrTotPM() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124DetrTotPMColumn.ColumnName)
                Me(Me.dt750_027.S124DetrTotPMColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMColumn)
                Me.SetField(obj, Value, Me.dt750_027.S124DetrTotPMColumn.ColumnName)
                Me(Me.dt750_027.S124DetrTotPMColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property S124DetrTotPM(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124DetrTotPMColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S124DetrTotPMColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. It is stored as given and not summed from
        ''' other columns here.
        ''' </summary>
        Public Overloads Property S124TotInv() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124TotInvColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124TotInvColumn.ColumnName)
                Me(Me.dt750_027.S124TotInvColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.S124TotInvColumn)
                Me.SetField(obj, Value, Me.dt750_027.S124TotInvColumn.ColumnName)
                Me(Me.dt750_027.S124TotInvColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property S124TotInv(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124TotInvColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124TotInvColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S124TotInvColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property S124() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124Column)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124Column.ColumnName)
                Me(Me.dt750_027.S124Column) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.S124Column)
                Me.SetField(obj, Value, Me.dt750_027.S124Column.ColumnName)
                Me(Me.dt750_027.S124Column) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property S124(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124Column)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124Column.ColumnName, bolNegative)
                Me(Me.dt750_027.S124Column) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RF_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RF_ZColumn.ColumnName)
                Me(Me.dt750_027.RF_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RF_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.RF_ZColumn.ColumnName)
                Me(Me.dt750_027.RF_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RF_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RF_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RG_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RG_ZColumn.ColumnName)
                Me(Me.dt750_027.RG_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RG_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.RG_ZColumn.ColumnName)
                Me(Me.dt750_027.RG_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RG_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RG_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. No check here keeps it within RF_Z or RG_Z.
        ''' </summary>
        Public Overloads Property DiCuiIll_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.DiCuiIll_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.DiCuiIll_ZColumn.ColumnName)
                Me(Me.dt750_027.DiCuiIll_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.DiCuiIll_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.DiCuiIll_ZColumn.ColumnName)
                Me(Me.dt750_027.DiCuiIll_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property DiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.DiCuiIll_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.DiCuiIll_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.DiCuiIll_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RH11_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RH11_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RH11_ZColumn.ColumnName)
                Me(Me.dt750_027.RH11_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RH11_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.RH11_ZColumn.ColumnName)
                Me(Me.dt750_027.RH11_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RH11_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RH11_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RH11_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RH11_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' A count read with GetFieldShort, limited to -32768 to 32767, with no negative-flag
        ''' overload. The same limits apply as for NumModStartup.
        ''' </summary>
        Public Overloads Property NumModZoneFranche() As Short
            Get
                Dim obj As Object = Me(Me.dt750_027.NumModZoneFrancheColumn)
                Dim objTmp = Me.GetFieldShort(obj, dt750_027.NumModZoneFrancheColumn.ColumnName)
                Me(Me.dt750_027.NumModZoneFrancheColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Short)
                Dim obj As Object = Me(Me.dt750_027.NumModZoneFrancheColumn)
                Me.SetField(obj, Value, Me.dt750_027.NumModZoneFrancheColumn.ColumnName)
                Me(Me.dt750_027.NumModZoneFrancheColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property ReddEsRF_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRF_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRF_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.ReddEsRF_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.ReddEsRF_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRF_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property ReddEsRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRF_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddEsRF_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property ReddEsRG_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRG_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRG_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.ReddEsRG_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.ReddEsRG_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRG_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property ReddEsRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRG_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddEsRG_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property ReddEsRH_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRH_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRH_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRH_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.ReddEsRH_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.ReddEsRH_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRH_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property ReddEsRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRH_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRH_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddEsRH_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property ReddEsRE_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRE_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRE_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRE_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.ReddEsRE_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.ReddEsRE_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRE_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property ReddEsRE_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRE_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRE_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddEsRE_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. It is stored as a Long like the income
        ''' amounts, and any sign handling is left to GetFieldlong through the flag overload.
        ''' </summary>
        Public Overloads Property PerdRF_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.PerdRF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.PerdRF_ZColumn.ColumnName)
                Me(Me.dt750_027.PerdRF_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.PerdRF_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.PerdRF_ZColumn.ColumnName)
                Me(Me.dt750_027.PerdRF_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property PerdRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.PerdRF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.PerdRF_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.PerdRF_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as PerdRF_Z, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property PerdRG_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.PerdRG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.PerdRG_ZColumn.ColumnName)
                Me(Me.dt750_027.PerdRG_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.PerdRG_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.PerdRG_ZColumn.ColumnName)
                Me(Me.dt750_027.PerdRG_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property PerdRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.PerdRG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.PerdRG_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.PerdRG_ZColumn) = obj
                Return objTmp
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_027
	Inherits DataSetBase

	Partial Public Class _750_027Row
		Inherits DataRowBase

#Region "Proprieta'"

		''' <summary>
		''' Accesso in READ alla colonna PerdRH_Z (NUMERO)
		''' </summary>
		Public Property PerdRH_Z() As Long
			Get
				' The default read always passes False as the signed-read flag; use the overload
				' taking bolNegative to pass another value.
				Return GetFieldlong(Me(dt750_027.PerdRH_ZColumn), dt750_027.PerdRH_ZColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.PerdRH_ZColumn), value, dt750_027.PerdRH_ZColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Reads the same PerdRH_Z column as the property above. The only difference is that it
		''' forwards the caller's flag to GetFieldlong instead of False.
		''' </summary>
		Public ReadOnly Property PerdRH_Z(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdRH_ZColumn), dt750_027.PerdRH_ZColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna PerdRE (NUMERO)
		''' </summary>
		Public Property PerdRE() As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdREColumn), dt750_027.PerdREColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.PerdREColumn), value, dt750_027.PerdREColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for PerdRE that forwards bolNegative to GetFieldlong instead of the fixed
		''' False.
		''' </summary>
		Public ReadOnly Property PerdRE(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdREColumn), dt750_027.PerdREColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna PerdRHDiCuiIll_Z (NUMERO)
		''' </summary>
		Public Property PerdRHDiCuiIll_Z() As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdRHDiCuiIll_ZColumn), dt750_027.PerdRHDiCuiIll_ZColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.PerdRHDiCuiIll_ZColumn), value, dt750_027.PerdRHDiCuiIll_ZColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for PerdRHDiCuiIll_Z that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property PerdRHDiCuiIll_Z(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdRHDiCuiIll_ZColumn), dt750_027.PerdRHDiCuiIll_ZColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134TraspStrada (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 6 caratteri
		''' </summary>
		Public Property S134TraspStrada() As String
			Get
				Return GetFieldString(Me(dt750_027.S134TraspStradaColumn), dt750_027.S134TraspStradaColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.S134TraspStradaColumn), value, dt750_027.S134TraspStradaColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134LimDed (NUMERO)
		''' </summary>
		Public Property S134LimDed() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimDedColumn), dt750_027.S134LimDedColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S134LimDedColumn), value, dt750_027.S134LimDedColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S134LimDed that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S134LimDed(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimDedColumn), dt750_027.S134LimDedColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134TotDip (NUMERO)
		''' </summary>
		Public Property S134TotDip() As Short
			Get
				' GetFieldShort takes no signed-read flag, so the Short columns S134TotDip,
				' S134GG, Calc_Estero and R1_QuaRifEst have no bolNegative overload.
				Return GetFieldShort(Me(dt750_027.S134TotDipColumn), dt750_027.S134TotDipColumn.ColumnName)
			End Get
			Set
				SetField(Of Short)(Me(dt750_027.S134TotDipColumn), value, dt750_027.S134TotDipColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134GG (NUMERO)
		''' </summary>
		Public Property S134GG() As Short
			Get
				Return GetFieldShort(Me(dt750_027.S134GGColumn), dt750_027.S134GGColumn.ColumnName)
			End Get
			Set
				SetField(Of Short)(Me(dt750_027.S134GGColumn), value, dt750_027.S134GGColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134LimMaxDed (NUMERO)
		''' </summary>
		Public Property S134LimMaxDed() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimMaxDedColumn), dt750_027.S134LimMaxDedColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S134LimMaxDedColumn), value, dt750_027.S134LimMaxDedColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S134LimMaxDed that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S134LimMaxDed(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimMaxDedColumn), dt750_027.S134LimMaxDedColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134TotRedEsFruito (NUMERO)
		''' </summary>
		Public Property S134TotRedEsFruito() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134TotRedEsFruitoColumn), dt750_027.S134TotRedEsFruitoColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S134TotRedEsFruitoColumn), value, dt750_027.S134TotRedEsFruitoColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S134TotRedEsFruito that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S134TotRedEsFruito(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134TotRedEsFruitoColumn), dt750_027.S134TotRedEsFruitoColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134LimMaxDedRes (NUMERO)
		''' </summary>
		Public Property S134LimMaxDedRes() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimMaxDedResColumn), dt750_027.S134LimMaxDedResColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S134LimMaxDedResColumn), value, dt750_027.S134LimMaxDedResColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S134LimMaxDedRes that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S134LimMaxDedRes(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimMaxDedResColumn), dt750_027.S134LimMaxDedResColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S411 (NUMERO)
		''' </summary>
		Public Property S411() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S411Column), dt750_027.S411Column.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S411Column), value, dt750_027.S411Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S411 that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S411(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S411Column), dt750_027.S411Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna Calc_Estero (NUMERO)
		''' Possibilita' di memorizzare valori strettamente compresi tra 0 e 1
		''' </summary>
		Public Property Calc_Estero() As Short
			Get
				' Reading applies no range check. Only the setter limits the value to 0 or 1.
				Return GetFieldShort(Me(dt750_027.Calc_EsteroColumn), dt750_027.Calc_EsteroColumn.ColumnName)
			End Get
			Set
				' The check is a substring search in "0|1", and a Short's text never contains "|",
				' so only 0 and 1 match; 10 or -1 are refused because "10" and "-1" do not occur
				' in the string.
				If (Not ("0|1".Contains(value.ToString))) Then
					' A refused value is not written: the row keeps bridator previous Calc_Estero, no
					' exception reaches the caller, and the modal message box blocks until it is
					' dismissed.
					MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Estero della tabella 750_027", value.ToString))
				Else
					' Reached only after the check, so this property never writes a value other
					' than 0 or 1 to Calc_Estero.
					SetField(Of Short)(Me(dt750_027.Calc_EsteroColumn), value, dt750_027.Calc_EsteroColumn.ColumnName)
				End If
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_Anno (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 1 caratteri
		''' </summary>
		Public Property R1_Anno() As String
			Get
				Return GetFieldString(Me(dt750_027.R1_AnnoColumn), dt750_027.R1_AnnoColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.R1_AnnoColumn), value, dt750_027.R1_AnnoColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_CodEst (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 6 caratteri
		''' </summary>
		Public Property R1_CodEst() As String
			Get
				Return GetFieldString(Me(dt750_027.R1_CodEstColumn), dt750_027.R1_CodEstColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.R1_CodEstColumn), value, dt750_027.R1_CodEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_RedEst (NUMERO)
		''' </summary>
		Public Property R1_RedEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_RedEstColumn), dt750_027.R1_RedEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R1_RedEstColumn), value, dt750_027.R1_RedEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R1_RedEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R1_RedEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_RedEstColumn), dt750_027.R1_RedEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_ImpEst (NUMERO)
		''' </summary>
		Public Property R1_ImpEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_ImpEstColumn), dt750_027.R1_ImpEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R1_ImpEstColumn), value, dt750_027.R1_ImpEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R1_ImpEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R1_ImpEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_ImpEstColumn), dt750_027.R1_ImpEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_FigEst (NUMERO)
		''' </summary>
		Public Property R1_FigEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_FigEstColumn), dt750_027.R1_FigEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R1_FigEstColumn), value, dt750_027.R1_FigEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R1_FigEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R1_FigEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_FigEstColumn), dt750_027.R1_FigEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_ImpFig (NUMERO)
		''' </summary>
		Public Property R1_ImpFig() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_ImpFigColumn), dt750_027.R1_ImpFigColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R1_ImpFigColumn), value, dt750_027.R1_ImpFigColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R1_ImpFig that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R1_ImpFig(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_ImpFigColumn), dt750_027.R1_ImpFigColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_QuaRifEst (NUMERO)
		''' Possibilita' di memorizzare valori strettamente compresi tra 0 e 8
		''' </summary>
		Public Property R1_QuaRifEst() As Short
			Get
				' Reading applies no range check. Only the setter limits the value to the digits 0
				' to 8.
				Return GetFieldShort(Me(dt750_027.R1_QuaRifEstColumn), dt750_027.R1_QuaRifEstColumn.ColumnName)
			End Get
			Set
				' This uses the same substring test, so only the single digits 0 to 8 pass; 9, 10
				' or any negative value is refused.
				If (Not ("0|1|2|3|4|5|6|7|8".Contains(value.ToString))) Then
					' A refused value leaves the stored R1_QuaRifEst unchanged and raises no
					' error, so the caller cannot tell from the setter whether the write happened.
					MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R1_QuaRifEst della tabella 750_027", value.ToString))
				Else
					SetField(Of Short)(Me(dt750_027.R1_QuaRifEstColumn), value, dt750_027.R1_QuaRifEstColumn.ColumnName)
				End If
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_Anno (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 1 caratteri
		''' </summary>
		Public Property R2_Anno() As String
			Get
				Return GetFieldString(Me(dt750_027.R2_AnnoColumn), dt750_027.R2_AnnoColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.R2_AnnoColumn), value, dt750_027.R2_AnnoColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_CodEst (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 6 caratteri
		''' </summary>
		Public Property R2_CodEst() As String
			Get
				Return GetFieldString(Me(dt750_027.R2_CodEstColumn), dt750_027.R2_CodEstColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.R2_CodEstColumn), value, dt750_027.R2_CodEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_RedEst (NUMERO)
		''' </summary>
		Public Property R2_RedEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_RedEstColumn), dt750_027.R2_RedEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R2_RedEstColumn), value, dt750_027.R2_RedEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R2_RedEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R2_RedEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_RedEstColumn), dt750_027.R2_RedEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_ImpEst (NUMERO)
		''' </summary>
		Public Property R2_ImpEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_ImpEstColumn), dt750_027.R2_ImpEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R2_ImpEstColumn), value, dt750_027.R2_ImpEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R2_ImpEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R2_ImpEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_ImpEstColumn), dt750_027.R2_ImpEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_FigEst (NUMERO)
		''' </summary>
		Public Property R2_FigEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_FigEstColumn), dt750_027.R2_FigEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R2_FigEstColumn), value, dt750_027.R2_FigEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R2_FigEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R2_FigEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_FigEstColumn), dt750_027.R2_FigEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_ImpFig (NUMERO)
		''' </summary>
		Public Property R2_ImpFig() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_ImpFigColumn), dt750_027.R2_ImpFigColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R2_ImpFigColumn), value, dt750_027.R2_ImpFigColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R2_ImpFig that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R2_ImpFig(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_ImpFigColumn), dt750_027.R2_ImpFigColumn.ColumnName, bolNegative)
			End Get
		End Property

#End Region

	End Class


End Class

Partial Public Class ds750_027
    Inherits DataSetBase

#Region "Table Adapters"
#End Region

#Region "Nested Classes"

    Partial Public Class _750_027Row
        Inherits DataRowBase

#Region "R4_ImpEstCorr"
        ''' <summary>
        ''' This column has only this read-only reader in this class, so nothing here writes it.
        ''' </summary>
        Public ReadOnly Property [R4_ImpEstCorr](ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed straight to GetFieldlong, and that method decides how
                ' the sign affects the value returned.
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpEstCorrColumn), dt750_027.R4_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "R4_ImpEstPrec"
        ''' <summary>
        ''' Each amount has two readers. This one passes False, so it gives the same value as
        ''' the overload below called with False.
        ''' </summary>
        Public Property [R4_ImpEstPrec]() As Long
            Get
                ' The column name is passed alongside the column itself, and GetFieldlong
                ' receives both.
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpEstPrecColumn), dt750_027.R4_ImpEstPrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The value is stored as given. No sign handling happens on the way in,
                ' whatever flag a reader later passes.
                Me.SetField(Me(dt750_027.R4_ImpEstPrecColumn), value, dt750_027.R4_ImpEstPrecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB overloads a property by bridator parameter list, so R4_ImpEstPrec and
        ''' R4_ImpEstPrec(True) both compile. Only the form without an argument can be assigned
        ''' to; this form is read-only.
        ''' </summary>
        Public ReadOnly Property [R4_ImpEstPrec](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpEstPrecColumn), dt750_027.R4_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "R4_UtiDistr"
        ''' <summary>
        ''' Same pattern as R4_ImpEstPrec: a Long getter and setter, plus a read-only overload
        ''' that takes bolNegative.
        ''' </summary>
        Public Property [R4_UtiDistr]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_UtiDistrColumn), dt750_027.R4_UtiDistrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.R4_UtiDistrColumn), value, dt750_027.R4_UtiDistrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [R4_UtiDistr](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_UtiDistrColumn), dt750_027.R4_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "R4_Imposta"
        ''' <summary>
        ''' Same pattern as R4_ImpEstPrec. Read it through the overload when a sign-aware value
        ''' is needed.
        ''' </summary>
        Public Property [R4_Imposta]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpostaColumn), dt750_027.R4_ImpostaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.R4_ImpostaColumn), value, dt750_027.R4_ImpostaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [R4_Imposta](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.R4_ImpostaColumn), dt750_027.R4_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "R4_QuaRif"
        ''' <summary>
        ''' The setter limits this code to the values 0 through 8, and reports any other value
        ''' to the user instead of storing it.
        ''' </summary>
        Public Property R4_QuaRif() As Short
            Get
                ' The getter does no range check. A value put into the column by any other
                ' route is returned as it is, even outside 0 to 8.
                Return Me.GetFieldShort(Me(dt750_027.R4_QuaRifColumn), dt750_027.R4_QuaRifColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Allowed codes are matched as substrings of the pipe-separated list. A Short
                ' prints without separators, so only 0 through 8 match; 10 gives "10" and -1
                ' gives "-1", and neither appears in the list. Any two-digit entry added to
                ' the list would also make bridator single digits pass, since "12" contains both
                ' "1" and "2".
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString()) Then
                    ' A rejection shows a modal box and returns nothing to the caller, with no
                    ' exception and no flag. Code that assigns this property in a loop or with
                    ' no user present stops at the dialog until someone dismisses it.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R4_QuaRif della tabella 750_027", value.ToString()), MsgBoxStyle.OkOnly)
                    ' Leaving here keeps whatever code was stored before, so after a rejected
                    ' assignment the row still holds the old code, not the new one.
                    Exit Property
                End If
                ' This line runs only for codes 0 through 8.
                Me.SetField(Me(dt750_027.R4_QuaRifColumn), value, dt750_027.R4_QuaRifColumn.ColumnName)
            End Set
        End Property

#End Region

#Region "ReddMinRidRF"
        ''' <summary>
        ''' The ReddMinRid amounts follow the same pair of a plain Long property and a read-only
        ''' overload that takes bolNegative.
        ''' </summary>
        Public Property ReddMinRidRF() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRFColumn), dt750_027.ReddMinRidRFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.ReddMinRidRFColumn), value, dt750_027.ReddMinRidRFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddMinRidRF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRFColumn), dt750_027.ReddMinRidRFColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "ReddMinRidRG"
        Public Property [ReddMinRidRG]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRGColumn), dt750_027.ReddMinRidRGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.ReddMinRidRGColumn), value, dt750_027.ReddMinRidRGColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ReddMinRidRG](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRGColumn), dt750_027.ReddMinRidRGColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "ReddMinRidRH"
        Public Property ReddMinRidRH() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRHColumn), dt750_027.ReddMinRidRHColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.ReddMinRidRHColumn), value, dt750_027.ReddMinRidRHColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddMinRidRH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidRHColumn), dt750_027.ReddMinRidRHColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "ReddMinRidTOT"
        ''' <summary>
        ''' Stored in bridator own column. Nothing in this class adds RF, RG and RH to produce it, so
        ''' writing those three does not change this value.
        ''' </summary>
        Public Property ReddMinRidTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidTOTColumn), dt750_027.ReddMinRidTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.ReddMinRidTOTColumn), value, dt750_027.ReddMinRidTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddMinRidTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddMinRidTOTColumn), dt750_027.ReddMinRidTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRGPerd_Ires"
        ''' <summary>
        ''' The _Ires amounts from here on repeat the same shape: the plain getter passes False
        ''' and the setter writes the value without change.
        ''' </summary>
        Public Property [N14DaRGPerd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRGPerd_IresColumn), dt750_027.N14DaRGPerd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRGPerd_IresColumn), value, dt750_027.N14DaRGPerd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRGPerd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRGPerd_IresColumn), dt750_027.N14DaRGPerd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRFPerd_Ires"
        Public Property [N14DaRFPerd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRFPerd_IresColumn), dt750_027.N14DaRFPerd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRFPerd_IresColumn), value, dt750_027.N14DaRFPerd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRFPerd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRFPerd_IresColumn), dt750_027.N14DaRFPerd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRFPerdIll_Ires"
        Public Property [N14DaRFPerdIll_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRFPerdIll_IresColumn), dt750_027.N14DaRFPerdIll_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRFPerdIll_IresColumn), value, dt750_027.N14DaRFPerdIll_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRFPerdIll_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRFPerdIll_IresColumn), dt750_027.N14DaRFPerdIll_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRD15Perd_Ires"
        Public Property [N14DaRD15Perd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRD15Perd_IresColumn), dt750_027.N14DaRD15Perd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRD15Perd_IresColumn), value, dt750_027.N14DaRD15Perd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRD15Perd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRD15Perd_IresColumn), dt750_027.N14DaRD15Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRF64Perd_Ires"
        Public Property [N14DaRF64Perd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRF64Perd_IresColumn), dt750_027.N14DaRF64Perd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRF64Perd_IresColumn), value, dt750_027.N14DaRF64Perd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRF64Perd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRF64Perd_IresColumn), dt750_027.N14DaRF64Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRG32Perd_Ires"
        Public Property [N14DaRG32Perd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRG32Perd_IresColumn), dt750_027.N14DaRG32Perd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRG32Perd_IresColumn), value, dt750_027.N14DaRG32Perd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRG32Perd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRG32Perd_IresColumn), dt750_027.N14DaRG32Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DaRH10Perd_Ires"
        Public Property [N14DaRH10Perd_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRH10Perd_IresColumn), dt750_027.N14DaRH10Perd_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DaRH10Perd_IresColumn), value, dt750_027.N14DaRH10Perd_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DaRH10Perd_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DaRH10Perd_IresColumn), dt750_027.N14DaRH10Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14DiPeriodo_Ires"
        ''' <summary>
        ''' Same shape as the other _Ires amounts. The overload below is the only way to read
        ''' this column with a sign flag.
        ''' </summary>
        Public Property [N14DiPeriodo_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DiPeriodo_IresColumn), dt750_027.N14DiPeriodo_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14DiPeriodo_IresColumn), value, dt750_027.N14DiPeriodo_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14DiPeriodo_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14DiPeriodo_IresColumn), dt750_027.N14DiPeriodo_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14Piena_Ires"
        Public Property [N14Piena_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14Piena_IresColumn), dt750_027.N14Piena_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14Piena_IresColumn), value, dt750_027.N14Piena_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14Piena_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14Piena_IresColumn), dt750_027.N14Piena_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "N14LavAut_Ires"
        Public Property [N14LavAut_Ires]() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14LavAut_IresColumn), dt750_027.N14LavAut_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.N14LavAut_IresColumn), value, dt750_027.N14LavAut_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [N14LavAut_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.N14LavAut_IresColumn), dt750_027.N14LavAut_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "S45ReddImpr_Ires"
        ''' <summary>
        ''' The S45 amounts use the same two readers and one setter as the amounts above.
        ''' </summary>
        Public Property S45ReddImpr_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45ReddImpr_IresColumn), dt750_027.S45ReddImpr_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.S45ReddImpr_IresColumn), value, dt750_027.S45ReddImpr_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45ReddImpr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45ReddImpr_IresColumn), dt750_027.S45ReddImpr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "S45RendUt_Ires"
        Public Property S45RendUt_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45RendUt_IresColumn), dt750_027.S45RendUt_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.S45RendUt_IresColumn), value, dt750_027.S45RendUt_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45RendUt_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45RendUt_IresColumn), dt750_027.S45RendUt_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "S45EccCreIrap_Ires"
        ''' <summary>
        ''' Same pattern. The setter stores any Long, including negative values, without a
        ''' check.
        ''' </summary>
        Public Property S45EccCreIrap_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45EccCreIrap_IresColumn), dt750_027.S45EccCreIrap_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_027.S45EccCreIrap_IresColumn), value, dt750_027.S45EccCreIrap_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45EccCreIrap_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.S45EccCreIrap_IresColumn), dt750_027.S45EccCreIrap_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

    End Class

#End Region

End Class

Partial Public Class ds750_027
    Inherits DataSetBase
    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' N24Tra is read-only here. It only has the form that takes the sign flag, with no
        ''' parameterless getter and no setter, so callers must always pass bolNegative and
        ''' cannot assign it through this row.
        ''' </summary>
        Public ReadOnly Property N24Tra(ByVal bolNegative As Boolean) As Long
            Get
                ' The cell is read through the row indexer with the typed column object, so
                ' renaming the column in the table does not break this line. The name is
                ' passed separately as a string for the base helper. Of Object hands the raw
                ' cell value to GetFieldlong without converting it, including DBNull.Value for
                ' an empty cell. On a row marked Deleted the indexer throws before the helper
                ' is reached.
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N24TraColumn), Me.dt750_027.N24TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each amount column gets two members with one name: this plain read/write property
        ''' and a read-only overload taking bolNegative. Visual Basic picks the overload by
        ''' argument count, so N25Tra and N25Tra(False) make the same call with the same flag
        ''' and return the same value.
        ''' </summary>
        Public Property N25Tra As Long
            Get
                ' The plain getter always passes False as the sign flag; only the overload
                ' lets a caller ask for the adjusted value. Writing dt750_027 without Me
                ' reaches the same field as the Me-qualified form on the other lines.
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N25TraColumn), dt750_027.N25TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The current cell value is passed alongside the new one, so the base helper
                ' sees both before writing. The setter has no sign flag, so the Long given is
                ' handed over as is, whatever flag a later read uses. For example, writing
                ' -500 stores -500, not 500.
                Me.SetField(Of Long)(Me(Me.dt750_027.N25TraColumn), value, Me.dt750_027.N25TraColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The same read path as the plain getter, with the caller's flag passed through. Every
        ''' pair from here down to N17c21Man follows this shape and differs only in the column
        ''' it targets.
        ''' </summary>
        Public ReadOnly Property N25Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N25TraColumn), Me.dt750_027.N25TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ProvNolImbarTra As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.ProvNolImbarTraColumn), dt750_027.ProvNolImbarTraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.ProvNolImbarTraColumn), value, Me.dt750_027.ProvNolImbarTraColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The sign flag is only passed through here, never stored on the row. Two reads of the
        ''' same cell with different flags can therefore return different results, and neither
        ''' read changes the stored value.
        ''' </summary>
        Public ReadOnly Property ProvNolImbarTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.ProvNolImbarTraColumn), Me.dt750_027.ProvNolImbarTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16SommeMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16SommeManColumn), dt750_027.N16SommeManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N16SommeManColumn), value, Me.dt750_027.N16SommeManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16SommeMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16SommeManColumn), Me.dt750_027.N16SommeManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16ContrMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16ContrManColumn), dt750_027.N16ContrManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N16ContrManColumn), value, Me.dt750_027.N16ContrManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16ContrMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16ContrManColumn), Me.dt750_027.N16ContrManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16IndenMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16IndenManColumn), dt750_027.N16IndenManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N16IndenManColumn), value, Me.dt750_027.N16IndenManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16IndenMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16IndenManColumn), Me.dt750_027.N16IndenManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16EnasarcoMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16EnasarcoManColumn), dt750_027.N16EnasarcoManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N16EnasarcoManColumn), value, Me.dt750_027.N16EnasarcoManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16EnasarcoMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16EnasarcoManColumn), Me.dt750_027.N16EnasarcoManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16c1Man As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16c1ManColumn), dt750_027.N16c1ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' A value written through the setter comes back through the plain getter under
                ' the False flag. Code that needs the adjusted form of what it just stored
                ' must read it again through the overload.
                Me.SetField(Of Long)(Me(Me.dt750_027.N16c1ManColumn), value, Me.dt750_027.N16c1ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16c1Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16c1ManColumn), Me.dt750_027.N16c1ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17MutuiAgrMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiAgrManColumn), dt750_027.N17MutuiAgrManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17MutuiAgrManColumn), value, Me.dt750_027.N17MutuiAgrManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17MutuiAgrMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiAgrManColumn), Me.dt750_027.N17MutuiAgrManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17MutuiAgrNewMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiAgrNewManColumn), dt750_027.N17MutuiAgrNewManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17MutuiAgrNewManColumn), value, Me.dt750_027.N17MutuiAgrNewManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17MutuiAgrNewMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiAgrNewManColumn), Me.dt750_027.N17MutuiAgrNewManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17MutuiImmMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiImmManColumn), dt750_027.N17MutuiImmManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17MutuiImmManColumn), value, Me.dt750_027.N17MutuiImmManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17MutuiImmMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiImmManColumn), Me.dt750_027.N17MutuiImmManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17MutuiManMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiManManColumn), dt750_027.N17MutuiManManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17MutuiManManColumn), value, Me.dt750_027.N17MutuiManManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17MutuiManMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiManManColumn), Me.dt750_027.N17MutuiManManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17SpeseMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17SpeseManColumn), dt750_027.N17SpeseManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17SpeseManColumn), value, Me.dt750_027.N17SpeseManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17SpeseMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17SpeseManColumn), Me.dt750_027.N17SpeseManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogStudioMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogStudioManColumn), dt750_027.N17ErogStudioManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogStudioManColumn), value, Me.dt750_027.N17ErogStudioManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogStudioMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogStudioManColumn), Me.dt750_027.N17ErogStudioManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogSpettMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogSpettManColumn), dt750_027.N17ErogSpettManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogSpettManColumn), value, Me.dt750_027.N17ErogSpettManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogSpettMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogSpettManColumn), Me.dt750_027.N17ErogSpettManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogMusicMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogMusicManColumn), dt750_027.N17ErogMusicManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogMusicManColumn), value, Me.dt750_027.N17ErogMusicManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogMusicMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogMusicManColumn), Me.dt750_027.N17ErogMusicManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogSoccMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogSoccManColumn), dt750_027.N17ErogSoccManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogSoccManColumn), value, Me.dt750_027.N17ErogSoccManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogSoccMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogSoccManColumn), Me.dt750_027.N17ErogSoccManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogVeneziaMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogVeneziaManColumn), dt750_027.N17ErogVeneziaManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogVeneziaManColumn), value, Me.dt750_027.N17ErogVeneziaManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogVeneziaMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogVeneziaManColumn), Me.dt750_027.N17ErogVeneziaManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogCalamStraMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogCalamStraManColumn), dt750_027.N17ErogCalamStraManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogCalamStraManColumn), value, Me.dt750_027.N17ErogCalamStraManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogCalamStraMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogCalamStraManColumn), Me.dt750_027.N17ErogCalamStraManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17AltriOneriMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17AltriOneriManColumn), dt750_027.N17AltriOneriManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17AltriOneriManColumn), value, Me.dt750_027.N17AltriOneriManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17AltriOneriMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17AltriOneriManColumn), Me.dt750_027.N17AltriOneriManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c10Man As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c10ManColumn), dt750_027.N17c10ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17c10ManColumn), value, Me.dt750_027.N17c10ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c10Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c10ManColumn), Me.dt750_027.N17c10ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c20Man As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c20ManColumn), dt750_027.N17c20ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17c20ManColumn), value, Me.dt750_027.N17c20ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c20Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c20ManColumn), Me.dt750_027.N17c20ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c21Man As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c21ManColumn), dt750_027.N17c21ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' This is the last amount pair. A new amount column needs bridator own pair built
                ' the same way: typed column object, matching ColumnName string, False in the
                ' plain getter, and the caller's flag in the overload.
                Me.SetField(Of Long)(Me(Me.dt750_027.N17c21ManColumn), value, Me.dt750_027.N17c21ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c21Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c21ManColumn), Me.dt750_027.N17c21ManColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Amount columns come in pairs of properties over the same column. This form always reads
        ''' with the negative flag False, while the overload below lets the caller choose it.
        ''' </summary>
        Public Property N17c22Man() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17c22ManColumn), Me.dt750_027.N17c22ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no negative flag. The value goes to SetField as given, with the
                ' column name passed alongside.
                SetField(Me(Me.dt750_027.N17c22ManColumn), value, Me.dt750_027.N17c22ManColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload is told apart only by bridator parameter, so N17c22Man(False) reads
        ''' exactly as N17c22Man does. The same pair pattern repeats for every Long column in this
        ''' row.
        ''' </summary>
        Public ReadOnly Property N17c22Man(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17c22ManColumn), Me.dt750_027.N17c22ManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N17c23Man() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17c23ManColumn), Me.dt750_027.N17c23ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N17c23ManColumn), value, Me.dt750_027.N17c23ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c23Man(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17c23ManColumn), Me.dt750_027.N17c23ManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N17c26Man() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17c26ManColumn), Me.dt750_027.N17c26ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N17c26ManColumn), value, Me.dt750_027.N17c26ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c26Man(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17c26ManColumn), Me.dt750_027.N17c26ManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N17ErogONLUSMan() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17ErogONLUSManColumn), Me.dt750_027.N17ErogONLUSManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N17ErogONLUSManColumn), value, Me.dt750_027.N17ErogONLUSManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogONLUSMan(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17ErogONLUSManColumn), Me.dt750_027.N17ErogONLUSManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N17ErogOVMan() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17ErogOVManColumn), Me.dt750_027.N17ErogOVManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N17ErogOVManColumn), value, Me.dt750_027.N17ErogOVManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogOVMan(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N17ErogOVManColumn), Me.dt750_027.N17ErogOVManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N18c7Man() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N18c7ManColumn), Me.dt750_027.N18c7ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N18c7ManColumn), value, Me.dt750_027.N18c7ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N18c7Man(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N18c7ManColumn), Me.dt750_027.N18c7ManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N23Man() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N23ManColumn), Me.dt750_027.N23ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N23ManColumn), value, Me.dt750_027.N23ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N23Man(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N23ManColumn), Me.dt750_027.N23ManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N24Man() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N24ManColumn), Me.dt750_027.N24ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N24ManColumn), value, Me.dt750_027.N24ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N24Man(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N24ManColumn), Me.dt750_027.N24ManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N25Man() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N25ManColumn), Me.dt750_027.N25ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N25ManColumn), value, Me.dt750_027.N25ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N25Man(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N25ManColumn), Me.dt750_027.N25ManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ProvNolImbarMan() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.ProvNolImbarManColumn), Me.dt750_027.ProvNolImbarManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.ProvNolImbarManColumn), value, Me.dt750_027.ProvNolImbarManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProvNolImbarMan(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.ProvNolImbarManColumn), Me.dt750_027.ProvNolImbarManColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The TR and RF amount columns follow the same pair pattern as the Man columns above: a
        ''' default read with False and a read-only overload taking the flag.
        ''' </summary>
        Public Property N22c1TR() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N22c1TRColumn), Me.dt750_027.N22c1TRColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N22c1TRColumn), value, Me.dt750_027.N22c1TRColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N22c1TR(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N22c1TRColumn), Me.dt750_027.N22c1TRColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N22c2TR() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N22c2TRColumn), Me.dt750_027.N22c2TRColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.N22c2TRColumn), value, Me.dt750_027.N22c2TRColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N22c2TR(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.N22c2TRColumn), Me.dt750_027.N22c2TRColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ProvNolImbarRF() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.ProvNolImbarRFColumn), Me.dt750_027.ProvNolImbarRFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.ProvNolImbarRFColumn), value, Me.dt750_027.ProvNolImbarRFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProvNolImbarRF(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.ProvNolImbarRFColumn), Me.dt750_027.ProvNolImbarRFColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Both loss columns follow the same Long pair pattern, so negative handling is chosen per
        ''' read, never per column.
        ''' </summary>
        Public Property Perd_N14_IlliImp() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.Perd_N14_IlliImpColumn), Me.dt750_027.Perd_N14_IlliImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.Perd_N14_IlliImpColumn), value, Me.dt750_027.Perd_N14_IlliImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_N14_IlliImp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.Perd_N14_IlliImpColumn), Me.dt750_027.Perd_N14_IlliImpColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property PerdN14IlliImp_Ires() As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.PerdN14IlliImp_IresColumn), Me.dt750_027.PerdN14IlliImp_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_027.PerdN14IlliImp_IresColumn), value, Me.dt750_027.PerdN14IlliImp_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PerdN14IlliImp_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(Me.dt750_027.PerdN14IlliImp_IresColumn), Me.dt750_027.PerdN14IlliImp_IresColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Short columns have no negative flag and no overload. GetFieldShort gets only the cell
        ''' and the column name, and the setter writes the value unchecked.
        ''' </summary>
        Public Property CalcN14DiPeriodo_Acc() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_027.CalcN14DiPeriodo_AccColumn), Me.dt750_027.CalcN14DiPeriodo_AccColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_027.CalcN14DiPeriodo_AccColumn), value, Me.dt750_027.CalcN14DiPeriodo_AccColumn.ColumnName)
            End Set
        End Property


        Public Property CalcN14Piena_Acc() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_027.CalcN14Piena_AccColumn), Me.dt750_027.CalcN14Piena_AccColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_027.CalcN14Piena_AccColumn), value, Me.dt750_027.CalcN14Piena_AccColumn.ColumnName)
            End Set
        End Property


        Public Property CalcN14LavAut_Acc() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_027.CalcN14LavAut_AccColumn), Me.dt750_027.CalcN14LavAut_AccColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_027.CalcN14LavAut_AccColumn), value, Me.dt750_027.CalcN14LavAut_AccColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The two _Z columns follow the Short pattern as well, with no range or list check on
        ''' assignment.
        ''' </summary>
        Public Property CalcPerdRHDiCuiIll_Z() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn), Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn), value, Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn.ColumnName)
            End Set
        End Property


        Public Property CalcPerdRH_Z() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_027.CalcPerdRH_ZColumn), Me.dt750_027.CalcPerdRH_ZColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_027.CalcPerdRH_ZColumn), value, Me.dt750_027.CalcPerdRH_ZColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' String columns are written without any check of their content, unlike the two coded
        ''' Short columns at the end of the row.
        ''' </summary>
        Public Property ForzaQuadroSocNoOp() As String
            Get
                Return GetFieldString(Me(Me.dt750_027.ForzaQuadroSocNoOpColumn), Me.dt750_027.ForzaQuadroSocNoOpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_027.ForzaQuadroSocNoOpColumn), value, Me.dt750_027.ForzaQuadroSocNoOpColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' S11_Impegno and S11_SoggNoObblComp are stored as strings, not as coded Shorts. Any text,
        ''' including an empty string, reaches SetField unchanged.
        ''' </summary>
        Public Property S11_Impegno() As String
            Get
                Return GetFieldString(Me(Me.dt750_027.S11_ImpegnoColumn), Me.dt750_027.S11_ImpegnoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_027.S11_ImpegnoColumn), value, Me.dt750_027.S11_ImpegnoColumn.ColumnName)
            End Set
        End Property


        Public Property S11_SoggNoObblComp() As String
            Get
                Return GetFieldString(Me(Me.dt750_027.S11_SoggNoObblCompColumn), Me.dt750_027.S11_SoggNoObblCompColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_027.S11_SoggNoObblCompColumn), value, Me.dt750_027.S11_SoggNoObblCompColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Only the setter checks the code. The getter returns whatever the column holds, so a
        ''' value written to the column by any other route comes back as stored.
        ''' </summary>
        Public Property S11_Esclusione() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_027.S11_EsclusioneColumn), Me.dt750_027.S11_EsclusioneColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Both the list and the value are wrapped in pipes, so only a whole entry matches.
                ' 1 is rejected even though "10" and "11" contain it, 10 is accepted, and a
                ' negative value never matches.
                If Not ("|0|2|3|4|5|6|7|8|9|10|11|".Contains("|" & value.ToString & "|")) Then
                    ' A rejected value is not written. The setter shows a modal message and
                    ' returns, so the row keeps bridator previous S11_Esclusione and the caller gets no
                    ' exception or return code.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_Esclusione della tabella 750_027", value.ToString))
                Else
                    SetField(Me(Me.dt750_027.S11_EsclusioneColumn), value, Me.dt750_027.S11_EsclusioneColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' The getter does no check either. Only assignments through this property are filtered.
        ''' </summary>
        Public Property S11_CausaDisap() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_027.S11_CausaDisapColumn), Me.dt750_027.S11_CausaDisapColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The list text holds 0, 2 to 9 and 99. A value whose text is not found in it is
                ' not written.
                If Not ("0|2|3|4|5|6|7|8|9|99".Contains(value.ToString)) Then
                    ' As with S11_Esclusione, a rejection only shows a modal message. The column
                    ' keeps bridator old value and the caller is not told.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_CausaDisap della tabella 750_027", value.ToString))
                Else
                    SetField(Me(Me.dt750_027.S11_CausaDisapColumn), value, Me.dt750_027.S11_CausaDisapColumn.ColumnName)
                End If
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The S11 flags are Short fields that the setter limits to the listed values. The getter
        ''' applies no such check, so a value stored by any other route is returned as it is.
        ''' </summary>
        Public Property S11_SocNonOp() As Short
            Get
                Dim col As DataColumn = dt750_027.S11_SocNonOpColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.S11_SocNonOpColumn.ColumnName)
                ' The value in obj is written back after the read, so every get also assigns the
                ' column. The table's ColumnChanging and ColumnChanged events fire on a plain
                ' read, and whatever GetFieldShort leaves in obj becomes the stored value.
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim strValues As String = ""
                ' Allowed values are separated by "|". The substring test below stays exact only
                ' while every entry here is a single digit.
                strValues = "0|1|2|3"
                ' Membership is a substring test on the decimal text. It is exact here only
                ' because each allowed entry is a single digit between separators. For example, 3
                ' passes, while 10 and -1 fail because neither "10" nor "-1" occurs in "0|1|2|3".
                ' An entry whose text contains another number's text would let that number through
                ' as well.
                If Not strValues.Contains(value.ToString) Then
                    ' A rejected value is reported only through a modal message box, and the
                    ' setter then exits without writing. Callers get no exception and the column
                    ' keeps bridator previous value. The box blocks the calling thread until it is
                    ' dismissed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_SocNonOp della tabella 750_027", value.ToString))
                    ' Leaves before the column is read or assigned, so a rejected value causes no
                    ' column event and no change to the row state.
                    Exit Property
                End If

                Dim col As DataColumn = dt750_027.S11_SocNonOpColumn
                ' The current cell is read first so SetField receives the existing value in obj.
                ' The cell is then replaced with whatever obj holds afterwards, and the column
                ' events fire on that assignment.
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.S11_SocNonOpColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public Property S11_Irap() As Short
            Get
                Dim col As DataColumn = dt750_027.S11_IrapColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.S11_IrapColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim strValues As String = ""
                strValues = "0|1|2|3"
                If Not strValues.Contains(value.ToString) Then
                    ' The column name inside the message is fixed text, so renaming the column
                    ' does not change what the user is shown.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_Irap della tabella 750_027", value.ToString))
                    Exit Property
                End If

                Dim col As DataColumn = dt750_027.S11_IrapColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.S11_IrapColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public Property S11_IVA() As Short
            Get
                Dim col As DataColumn = dt750_027.S11_IVAColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.S11_IVAColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim strValues As String = ""
                strValues = "0|1|2|3"
                If Not strValues.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_IVA della tabella 750_027", value.ToString))
                    Exit Property
                End If

                Dim col As DataColumn = dt750_027.S11_IVAColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.S11_IVAColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public Property S11_CasiPar() As Short
            Get
                Dim col As DataColumn = dt750_027.S11_CasiParColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.S11_CasiParColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim strValues As String = ""
                ' This list allows only 0, 1 and 2, while the other S11 flags also accept 3; a 3
                ' is rejected here with the message box.
                strValues = "0|1|2"
                If Not strValues.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_CasiPar della tabella 750_027", value.ToString))
                    Exit Property
                End If

                Dim col As DataColumn = dt750_027.S11_CasiParColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.S11_CasiParColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        ''' <summary>
        ''' Day counts have no allowed-value check and no signed read. Any Short, including zero and
        ''' negatives, is stored as given.
        ''' </summary>
        Public Property AnnoPrec3_GG() As Short
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_GGColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.AnnoPrec3_GGColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim col As DataColumn = dt750_027.AnnoPrec3_GGColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_GGColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        ''' <summary>
        ''' This getter reads the amount without passing a sign option. The overload that takes
        ''' bolNegative reads the same cell.
        ''' </summary>
        Public Property AnnoPrec3_Beni() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_BeniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_BeniColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                ' Amounts have no allowed-value check, so any Long, including zero and negatives,
                ' is stored as given.
                Dim col As DataColumn = dt750_027.AnnoPrec3_BeniColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_BeniColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        ''' <summary>
        ''' Reads the same column as AnnoPrec3_Beni; bolNegative is only handed on to GetFieldLong.
        ''' This overload is read-only, so writes go through the parameterless property. Like the
        ''' plain getter, it writes the cell back after reading, so the column events fire here too.
        ''' </summary>
        Public ReadOnly Property AnnoPrec3_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_BeniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_BeniColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_ImmA10() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmA10Column
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmA10Column.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmA10Column
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ImmA10Column.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmA10Column
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmA10Column.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_ImmAb() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmAbColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmAbColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmAbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ImmAbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmAbColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmAbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Imm() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ImmColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Altre() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_AltreColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_AltreColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_AltreColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_AltreColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_AltreColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_AltreColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Ricavi() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_RicaviColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_RicaviColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_RicaviColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_RicaviColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_RicaviColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_RicaviColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_IncRim() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_IncRimColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_IncRimColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_IncRimColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_IncRimColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_IncRimColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_IncRimColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Prov() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ProvColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ProvColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ProvColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ProvColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ProvColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ProvColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Comuni() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ComuniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ComuniColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ComuniColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ComuniColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ComuniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ComuniColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        ''' <summary>
        ''' As with AnnoPrec3_GG, there is no range check and no signed read.
        ''' </summary>
        Public Property AnnoPrec2_GG() As Short
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_GGColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.AnnoPrec2_GGColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim col As DataColumn = dt750_027.AnnoPrec2_GGColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_GGColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public Property AnnoPrec2_Beni() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_BeniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_BeniColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_BeniColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_BeniColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_BeniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_BeniColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_ImmA10() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmA10Column
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmA10Column.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmA10Column
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_ImmA10Column.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmA10Column
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmA10Column.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_ImmAb() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmAbColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmAbColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmAbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_ImmAbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmAbColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmAbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_Imm() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_ImmColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_Altre() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_AltreColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_AltreColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_AltreColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_AltreColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_AltreColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_AltreColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_Ricavi() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_RicaviColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_RicaviColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_RicaviColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_RicaviColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_RicaviColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_RicaviColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_IncRim() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_IncRimColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_IncRimColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_IncRimColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_IncRimColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_IncRimColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_IncRimColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        ''' <summary>
        ''' Unlike the other amounts in this row, this one has no overload that takes bolNegative,
        ''' so only the unsigned read is available for it.
        ''' </summary>
        Public Property AnnoPrec2_Prov() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ProvColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ProvColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_ProvColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_ProvColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase
#Region "method"
        ''' <summary>
        ''' Every Long field in this class comes as a read-write property plus a read-only overload
        ''' taking bolNegative. Sign handling is on the read side only: the setter forwards the
        ''' value with no flag.
        ''' </summary>
        Public Property S13_c1() As Long
            Get
                ' The column object and bridator ColumnName are passed side by side, and both are
                ' written out by hand in each property. When copying an accessor, both must name
                ' the same column, or the call pairs one column's value with another column's
                ' name.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c1Column), dt750_027.S13_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S13_c1Column), value, dt750_027.S13_c1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload of S13_c1 over the same column. The only difference from the
        ''' parameterless getter is that the caller's bolNegative is forwarded to GetFieldlong, so
        ''' S13_c1 and S13_c1(False) read the same way. VB allows both to share the name because
        ''' their parameter lists differ. Assignment is possible only through the parameterless
        ''' form. The same pairing repeats for every Long field below.
        ''' </summary>
        Public ReadOnly Property [S13_c1](ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed through unchanged. What it does to the value is decided
                ' inside GetFieldlong, not here.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c1Column), dt750_027.S13_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S13_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c4Column), dt750_027.S13_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S13_c4Column), value, dt750_027.S13_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S13_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c4Column), dt750_027.S13_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S14_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c1Column), dt750_027.S14_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S14_c1Column), value, dt750_027.S14_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S14_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c1Column), dt750_027.S14_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S14_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c4Column), dt750_027.S14_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S14_c4Column), value, dt750_027.S14_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S14_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c4Column), dt750_027.S14_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S15_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c1Column), dt750_027.S15_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S15_c1Column), value, dt750_027.S15_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S15_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c1Column), dt750_027.S15_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S15_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c4Column), dt750_027.S15_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S15_c4Column), value, dt750_027.S15_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S15_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c4Column), dt750_027.S15_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S16_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c1Column), dt750_027.S16_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S16_c1Column), value, dt750_027.S16_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S16_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c1Column), dt750_027.S16_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S16_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c4Column), dt750_027.S16_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S16_c4Column), value, dt750_027.S16_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S16_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c4Column), dt750_027.S16_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S17_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c1Column), dt750_027.S17_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S17_c1Column), value, dt750_027.S17_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S17_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c1Column), dt750_027.S17_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S17_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c4Column), dt750_027.S17_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S17_c4Column), value, dt750_027.S17_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S17_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c4Column), dt750_027.S17_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Row 18 exposes c2, c3 and c5, while rows 13 to 17 expose c1 and c4. Each accessor refers
        ''' to bridator column property on _750_027DataTable by name, so these suffixes must match that
        ''' table exactly.
        ''' </summary>
        Public Property S18_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c2Column), dt750_027.S18_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c2Column), value, dt750_027.S18_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S18_c2](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c2Column), dt750_027.S18_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S18_c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c3Column), dt750_027.S18_c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c3Column), value, dt750_027.S18_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S18_c3](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c3Column), dt750_027.S18_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S18_c5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c5Column), dt750_027.S18_c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c5Column), value, dt750_027.S18_c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S18_c5](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c5Column), dt750_027.S18_c5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is the only Short field. It is read with GetFieldShort, which takes no negative
        ''' flag, and it has no bolNegative overload. The Short type bounds it to -32768..32767,
        ''' unlike the Long amounts around it.
        ''' </summary>
        Public Property CalS19_DaQuadri() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_027.CalS19_DaQuadriColumn), dt750_027.CalS19_DaQuadriColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(dt750_027.CalS19_DaQuadriColumn), value, dt750_027.CalS19_DaQuadriColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' S19_DaQuadri is a separate Long column from CalS19_DaQuadri. The two are read and
        ''' written independently here, and nothing in this class keeps them in step.
        ''' </summary>
        Public Property S19_DaQuadri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_DaQuadriColumn), dt750_027.S19_DaQuadriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_DaQuadriColumn), value, dt750_027.S19_DaQuadriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_DaQuadri](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_DaQuadriColumn), dt750_027.S19_DaQuadriColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_ManColumn), dt750_027.S19_ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_ManColumn), value, dt750_027.S19_ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_Man](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_ManColumn), dt750_027.S19_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c1Column), dt750_027.S19_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c1Column), value, dt750_027.S19_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c1Column), dt750_027.S19_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c2Column), dt750_027.S19_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c2Column), value, dt750_027.S19_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_c2](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c2Column), dt750_027.S19_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c3Column), dt750_027.S19_c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c3Column), value, dt750_027.S19_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_c3](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c3Column), dt750_027.S19_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c4Column), dt750_027.S19_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c4Column), value, dt750_027.S19_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c4Column), dt750_027.S19_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S20() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S20Column), dt750_027.S20Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S20Column), value, dt750_027.S20Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S20](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S20Column), dt750_027.S20Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text field read with GetFieldString and no flag. Like CalS19_DaQuadri, it has no
        ''' overload.
        ''' </summary>
        Public Property SoggOp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_027.SoggOpColumn), dt750_027.SoggOpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_027.SoggOpColumn), value, dt750_027.SoggOpColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' N1NoAde and N2NoAde follow the same Long pattern, each with bridator own bolNegative
        ''' overload.
        ''' </summary>
        Public Property N1NoAde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N1NoAdeColumn), dt750_027.N1NoAdeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N1NoAdeColumn), value, dt750_027.N1NoAdeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [N1NoAde](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N1NoAdeColumn), dt750_027.N1NoAdeColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2NoAde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N2NoAdeColumn), dt750_027.N2NoAdeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N2NoAdeColumn), value, dt750_027.N2NoAdeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [N2NoAde](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N2NoAdeColumn), dt750_027.N2NoAdeColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
    End Class

End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Public Partial Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Held as Short, so the setter only takes counts from -32768 to 32767.
        ''' </summary>
        Public Property NumRighiS45c15() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_027.NumRighiS45c15Column), dt750_027.NumRighiS45c15Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me.Item(dt750_027.NumRighiS45c15Column), value, dt750_027.NumRighiS45c15Column.ColumnName)
            End Set
        End Property
        Public Property S45RecACEInn_Tot() As Long
            Get
                ' Passing False here makes this getter return the same value as
                ' S45RecACEInn_Tot(False). The same pattern holds for the other Long amounts.
                Return Me.GetFieldlong(Me.Item(dt750_027.S45RecACEInn_TotColumn), dt750_027.S45RecACEInn_TotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.S45RecACEInn_TotColumn), value, dt750_027.S45RecACEInn_TotColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload only reads. It reads the same column as the property above, and only the
        ''' flag passed on differs. Writes always go through the setter without a flag.
        ''' </summary>
        Public ReadOnly Property S45RecACEInn_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.S45RecACEInn_TotColumn), dt750_027.S45RecACEInn_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui30Tra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.N26DiCui30TraColumn), dt750_027.N26DiCui30TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.N26DiCui30TraColumn), value, dt750_027.N26DiCui30TraColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Like the other flagged overloads, this reads the same column as the property above it.
        ''' </summary>
        Public ReadOnly Property N26DiCui30Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.N26DiCui30TraColumn), dt750_027.N26DiCui30TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui60Tra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.N26DiCui60TraColumn), dt750_027.N26DiCui60TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.N26DiCui60TraColumn), value, dt750_027.N26DiCui60TraColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui60Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.N26DiCui60TraColumn), dt750_027.N26DiCui60TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddImmEsSeq() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.ReddImmEsSeqColumn), dt750_027.ReddImmEsSeqColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.ReddImmEsSeqColumn), value, dt750_027.ReddImmEsSeqColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddImmEsSeq(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.ReddImmEsSeqColumn), dt750_027.ReddImmEsSeqColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_027.Sys_NumArcColumn), dt750_027.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_027.Sys_NumArcColumn), value, dt750_027.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read and written as Integer, unlike the Long amounts, so values must fit in 32 bits.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(dt750_027.Sys_IdentityColumn), dt750_027.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me.Item(dt750_027.Sys_IdentityColumn), value, dt750_027.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(dt750_027.Sys_NumDicColumn), dt750_027.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me.Item(dt750_027.Sys_NumDicColumn), value, dt750_027.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
