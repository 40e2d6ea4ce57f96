Option Strict Off
Option Explicit On

Imports System
Imports System.Data


Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds every column of _750_088DataTable. Columns are added in the order written, so
        ''' each column's ordinal equals bridator position here: FLAG is 0, DatVar 1, OraVar 2, FlagEdit
        ''' 3, ChiavePadre 4, ChiaveCustom 5. Anything that reads by index depends on this order,
        ''' and inserting a column in the middle shifts every later ordinal by one. No column gets a
        ''' DefaultValue, so a fresh row from NewRow holds DBNull everywhere except Sys_Identity.
        ''' Each column is stored rather than computed, because the expression argument is Nothing.
        ''' Each is written by WriteXml as a child element, because of MappingType.Element, and a
        ''' column holding DBNull produces no element at all. Running this method a second time on
        ''' the same table would add columns with names already present and throw
        ''' DuplicateNameException.
        ''' </summary>
        Private Sub InitClass()
            ' FLAG and every other column given MaxLength 1 accept at most one character.
            ' Assigning a longer string to a row throws ArgumentException instead of truncating.
            ' An empty string and DBNull are different values here, so a test for "not set" has to
            ' treat both.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)
            ' DatVar is limited to 6 characters and OraVar, next, to 4. These limits are shorter
            ' than the 8 and 6 used by the other date and time pairs in this table, so a value
            ' copied into them from those pairs must first fit the smaller limit.
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)
            ' FlagEdit is a separate one-character column from FLAG at ordinal 0. The table keeps
            ' no relation between the two.
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)
            ' ChiavePadre is the first of the three key parts and holds at most 4 characters. A
            ' longer value is rejected when it is set on a row, so any padding or trimming must
            ' happen before assignment.
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry in ExtendedProperties is plain metadata that DataTable itself never
            ' reads. It neither makes ChiavePadre a key nor forbids DBNull; that behaviour comes
            ' only from the UniqueConstraint at the end of this method. Adding "PK" a second time
            ' to the same column throws ArgumentException.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)
            ' ChiaveCustom is the second key part and holds at most 3 characters. Together with
            ' ChiavePadre's 4 and Sys_NumArc's 3, a full key is at most 10 characters spread over
            ' three columns.
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            ' ChiaveCustom carries the same "PK" marker as ChiavePadre. Only code that inspects
            ' ExtendedProperties sees it; the DataTable treats the column as a key only because of
            ' the constraint below.
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)
            ' PronSta is a one-character text column. Bridator values are compared as strings, so "1"
            ' and "01" would be different values even if both were allowed; only one character
            ' fits here.
            dcPronSta = New DataColumn("PronSta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPronSta.MaxLength = 1
            Columns.Add(dcPronSta)
            ' Forzatura is Int16, so it can hold only -32,768 to 32,767. Under Option Strict Off
            ' an Integer assigned to it is narrowed at run time, and a value outside that range
            ' fails instead of wrapping around.
            dcForzatura = New DataColumn("Forzatura", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcForzatura)
            ' CompIva, CompVO and CompRedd are added before the key-independent Rich and Comp
            ' letter groups. Their ordinals (8, 9 and 10) sit between Forzatura and CalcISA.
            dcCompIva = New DataColumn("CompIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIva.MaxLength = 1
            Columns.Add(dcCompIva)
            dcCompVO = New DataColumn("CompVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompVO.MaxLength = 1
            Columns.Add(dcCompVO)
            dcCompRedd = New DataColumn("CompRedd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompRedd.MaxLength = 1
            Columns.Add(dcCompRedd)
            ' CalcISA is Int16, while ISA on the next line is one-character text. Code that copies
            ' between them needs an explicit conversion, and any numeric value placed in ISA must
            ' be a single character long.
            dcCalcISA = New DataColumn("CalcISA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcISA)
            dcISA = New DataColumn("ISA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcISA.MaxLength = 1
            Columns.Add(dcISA)
            ' RettPrimaPres and DatPresDich have IRAP-suffixed twins just below. The table keeps
            ' no link between a plain column and bridator twin, so writing one never changes the other.
            dcRettPrimaPres = New DataColumn("RettPrimaPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRettPrimaPres.MaxLength = 1
            Columns.Add(dcRettPrimaPres)
            ' DatPresDich is text of at most 8 characters, not DateTime. DataView sorts and Select
            ' comparisons on it compare characters, so ordering matches time order only when every
            ' value uses the same fixed-width layout.
            dcDatPresDich = New DataColumn("DatPresDich", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresDich.MaxLength = 8
            Columns.Add(dcDatPresDich)
            dcRettPrimaPresIRAP = New DataColumn("RettPrimaPresIRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRettPrimaPresIRAP.MaxLength = 1
            Columns.Add(dcRettPrimaPresIRAP)
            ' DatPresDich_IRAP has the same 8-character text limit and the same character-based
            ' sorting as DatPresDich. Date arithmetic on either column needs parsing first.
            dcDatPresDich_IRAP = New DataColumn("DatPresDich_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresDich_IRAP.MaxLength = 8
            Columns.Add(dcDatPresDich_IRAP)
            ' BarISARH is a one-character flag. Bridator ordinal comes before the IntErroriCont pair,
            ' which index-based readers must take into account.
            dcBarISARH = New DataColumn("BarISARH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcBarISARH.MaxLength = 1
            Columns.Add(dcBarISARH)
            ' IntErroriCont and IntErroriContIRAP are separate one-character columns. Setting one
            ' leaves the other untouched.
            dcIntErroriCont = New DataColumn("IntErroriCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIntErroriCont.MaxLength = 1
            Columns.Add(dcIntErroriCont)
            dcIntErroriContIRAP = New DataColumn("IntErroriContIRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIntErroriContIRAP.MaxLength = 1
            Columns.Add(dcIntErroriContIRAP)
            ' Start of the Rich group: one-character columns whose suffixes (AC, FC, OP, A, B, D
            ' and so on) recur later in the Comp, Las and Num groups. The schema does not tie a
            ' Rich column to the column with the same suffix in another group.
            dcRichAC = New DataColumn("RichAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichAC.MaxLength = 1
            Columns.Add(dcRichAC)
            dcRichFC = New DataColumn("RichFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichFC.MaxLength = 1
            Columns.Add(dcRichFC)
            dcRichOP = New DataColumn("RichOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichOP.MaxLength = 1
            Columns.Add(dcRichOP)
            dcRichA = New DataColumn("RichA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichA.MaxLength = 1
            Columns.Add(dcRichA)
            dcRichB = New DataColumn("RichB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichB.MaxLength = 1
            Columns.Add(dcRichB)
            dcRichD = New DataColumn("RichD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichD.MaxLength = 1
            Columns.Add(dcRichD)
            dcRichE = New DataColumn("RichE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichE.MaxLength = 1
            Columns.Add(dcRichE)
            dcRichF = New DataColumn("RichF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichF.MaxLength = 1
            Columns.Add(dcRichF)
            dcRichG = New DataColumn("RichG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichG.MaxLength = 1
            Columns.Add(dcRichG)
            dcRichTR = New DataColumn("RichTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichTR.MaxLength = 1
            Columns.Add(dcRichTR)
            ' RichH sits between RichTR and RichIrap, so the Rich columns are not in alphabetical
            ' order. Code that walks them by ordinal sees this written order.
            dcRichH = New DataColumn("RichH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichH.MaxLength = 1
            Columns.Add(dcRichH)
            dcRichIrap = New DataColumn("RichIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichIrap.MaxLength = 1
            Columns.Add(dcRichIrap)
            dcRichJ = New DataColumn("RichJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichJ.MaxLength = 1
            Columns.Add(dcRichJ)
            ' RichO_I, RichO_II, RichO_II_2 and RichO_II_3 are four independent columns. The
            ' underscore suffixes are part of the names and must be written exactly.
            dcRichO_I = New DataColumn("RichO_I", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichO_I.MaxLength = 1
            Columns.Add(dcRichO_I)
            dcRichO_II = New DataColumn("RichO_II", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichO_II.MaxLength = 1
            Columns.Add(dcRichO_II)
            dcRichO_II_2 = New DataColumn("RichO_II_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichO_II_2.MaxLength = 1
            Columns.Add(dcRichO_II_2)
            dcRichO_II_3 = New DataColumn("RichO_II_3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichO_II_3.MaxLength = 1
            Columns.Add(dcRichO_II_3)
            dcRichL = New DataColumn("RichL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichL.MaxLength = 1
            Columns.Add(dcRichL)
            dcRichM = New DataColumn("RichM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichM.MaxLength = 1
            Columns.Add(dcRichM)
            dcRichN = New DataColumn("RichN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichN.MaxLength = 1
            Columns.Add(dcRichN)
            dcRichS = New DataColumn("RichS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichS.MaxLength = 1
            Columns.Add(dcRichS)
            dcRichP = New DataColumn("RichP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichP.MaxLength = 1
            Columns.Add(dcRichP)
            dcRichQ = New DataColumn("RichQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichQ.MaxLength = 1
            Columns.Add(dcRichQ)
            dcRichT = New DataColumn("RichT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichT.MaxLength = 1
            Columns.Add(dcRichT)
            dcRichU = New DataColumn("RichU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichU.MaxLength = 1
            Columns.Add(dcRichU)
            dcRichV = New DataColumn("RichV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichV.MaxLength = 1
            Columns.Add(dcRichV)
            ' RichV_2 is a separate column from RichV. Changing one does not affect the other.
            dcRichV_2 = New DataColumn("RichV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichV_2.MaxLength = 1
            Columns.Add(dcRichV_2)
            dcRichW = New DataColumn("RichW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichW.MaxLength = 1
            Columns.Add(dcRichW)
            dcRichX = New DataColumn("RichX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichX.MaxLength = 1
            Columns.Add(dcRichX)
            dcRichDI = New DataColumn("RichDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichDI.MaxLength = 1
            Columns.Add(dcRichDI)
            dcRichVO = New DataColumn("RichVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichVO.MaxLength = 1
            Columns.Add(dcRichVO)
            dcRichComp = New DataColumn("RichComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichComp.MaxLength = 1
            Columns.Add(dcRichComp)
            dcRichAcconti = New DataColumn("RichAcconti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichAcconti.MaxLength = 1
            Columns.Add(dcRichAcconti)
            ' RichSocNoOp is the last Rich column before the Comp letter group begins. Bridator ordinal
            ' marks the end of that block.
            dcRichSocNoOp = New DataColumn("RichSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichSocNoOp.MaxLength = 1
            Columns.Add(dcRichSocNoOp)
            ' Start of the Comp letter group. It mirrors most Rich suffixes but adds CompEC, which
            ' has no RichEC counterpart, and it spells bridator VO column Comp_VO.
            dcCompAC = New DataColumn("CompAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompAC.MaxLength = 1
            Columns.Add(dcCompAC)
            dcCompFC = New DataColumn("CompFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompFC.MaxLength = 1
            Columns.Add(dcCompFC)
            dcCompOP = New DataColumn("CompOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompOP.MaxLength = 1
            Columns.Add(dcCompOP)
            dcCompA = New DataColumn("CompA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompA.MaxLength = 1
            Columns.Add(dcCompA)
            dcCompB = New DataColumn("CompB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompB.MaxLength = 1
            Columns.Add(dcCompB)
            dcCompD = New DataColumn("CompD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompD.MaxLength = 1
            Columns.Add(dcCompD)
            dcCompE = New DataColumn("CompE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompE.MaxLength = 1
            Columns.Add(dcCompE)
            dcCompF = New DataColumn("CompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompF.MaxLength = 1
            Columns.Add(dcCompF)
            dcCompG = New DataColumn("CompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompG.MaxLength = 1
            Columns.Add(dcCompG)
            dcCompTR = New DataColumn("CompTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompTR.MaxLength = 1
            Columns.Add(dcCompTR)
            dcCompH = New DataColumn("CompH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompH.MaxLength = 1
            Columns.Add(dcCompH)
            ' CompIrap follows the same one-character rule as the other Comp columns. It is
            ' distinct from CompIP_F, CompIR_F and CompIS_F, which are added much later.
            dcCompIrap = New DataColumn("CompIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIrap.MaxLength = 1
            Columns.Add(dcCompIrap)
            dcCompJ = New DataColumn("CompJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompJ.MaxLength = 1
            Columns.Add(dcCompJ)
            dcCompO_I = New DataColumn("CompO_I", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_I.MaxLength = 1
            Columns.Add(dcCompO_I)
            dcCompO_II = New DataColumn("CompO_II", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_II.MaxLength = 1
            Columns.Add(dcCompO_II)
            dcCompO_II_2 = New DataColumn("CompO_II_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_II_2.MaxLength = 1
            Columns.Add(dcCompO_II_2)
            dcCompO_II_3 = New DataColumn("CompO_II_3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_II_3.MaxLength = 1
            Columns.Add(dcCompO_II_3)
            dcCompL = New DataColumn("CompL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompL.MaxLength = 1
            Columns.Add(dcCompL)
            dcCompM = New DataColumn("CompM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompM.MaxLength = 1
            Columns.Add(dcCompM)
            dcCompN = New DataColumn("CompN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompN.MaxLength = 1
            Columns.Add(dcCompN)
            dcCompS = New DataColumn("CompS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompS.MaxLength = 1
            Columns.Add(dcCompS)
            dcCompP = New DataColumn("CompP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompP.MaxLength = 1
            Columns.Add(dcCompP)
            dcCompQ = New DataColumn("CompQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompQ.MaxLength = 1
            Columns.Add(dcCompQ)
            dcCompT = New DataColumn("CompT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompT.MaxLength = 1
            Columns.Add(dcCompT)
            dcCompU = New DataColumn("CompU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompU.MaxLength = 1
            Columns.Add(dcCompU)
            dcCompV = New DataColumn("CompV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompV.MaxLength = 1
            Columns.Add(dcCompV)
            dcCompV_2 = New DataColumn("CompV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompV_2.MaxLength = 1
            Columns.Add(dcCompV_2)
            dcCompW = New DataColumn("CompW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompW.MaxLength = 1
            Columns.Add(dcCompW)
            dcCompX = New DataColumn("CompX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompX.MaxLength = 1
            Columns.Add(dcCompX)
            dcCompDI = New DataColumn("CompDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompDI.MaxLength = 1
            Columns.Add(dcCompDI)
            ' Comp_VO is spelled with an underscore, unlike RichVO and LasVO. It is a separate
            ' column from CompVO, which is added near the top of this method. Name-based access
            ' must use the exact spelling, because the two columns hold separate values.
            dcComp_VO = New DataColumn("Comp_VO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComp_VO.MaxLength = 1
            Columns.Add(dcComp_VO)
            dcCompComp = New DataColumn("CompComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompComp.MaxLength = 1
            Columns.Add(dcCompComp)
            dcCompAcconti = New DataColumn("CompAcconti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompAcconti.MaxLength = 1
            Columns.Add(dcCompAcconti)
            dcCompSocNoOp = New DataColumn("CompSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompSocNoOp.MaxLength = 1
            Columns.Add(dcCompSocNoOp)
            ' CompEC closes the Comp letter group. The Old_Comp group starts right after it, so
            ' inserting a column here shifts all Old_ ordinals.
            dcCompEC = New DataColumn("CompEC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompEC.MaxLength = 1
            Columns.Add(dcCompEC)
            ' The Old_Comp columns run parallel to the Comp columns, but the two lists do not
            ' match one to one. Old_CompK and Old_CompO have no CompK or CompO counterpart, and
            ' some Comp columns, such as CompAcconti and CompO_I, have no Old_ twin. Code that
            ' builds names by adding "Old_" to a Comp name has to handle a column that does not
            ' exist.
            dcOld_CompAC = New DataColumn("Old_CompAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompAC.MaxLength = 1
            Columns.Add(dcOld_CompAC)
            dcOld_CompFC = New DataColumn("Old_CompFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompFC.MaxLength = 1
            Columns.Add(dcOld_CompFC)
            dcOld_CompOP = New DataColumn("Old_CompOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompOP.MaxLength = 1
            Columns.Add(dcOld_CompOP)
            dcOld_CompA = New DataColumn("Old_CompA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompA.MaxLength = 1
            Columns.Add(dcOld_CompA)
            dcOld_CompB = New DataColumn("Old_CompB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompB.MaxLength = 1
            Columns.Add(dcOld_CompB)
            dcOld_CompD = New DataColumn("Old_CompD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompD.MaxLength = 1
            Columns.Add(dcOld_CompD)
            dcOld_CompE = New DataColumn("Old_CompE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompE.MaxLength = 1
            Columns.Add(dcOld_CompE)
            dcOld_CompF = New DataColumn("Old_CompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompF.MaxLength = 1
            Columns.Add(dcOld_CompF)
            dcOld_CompG = New DataColumn("Old_CompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompG.MaxLength = 1
            Columns.Add(dcOld_CompG)
            dcOld_CompH = New DataColumn("Old_CompH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompH.MaxLength = 1
            Columns.Add(dcOld_CompH)
            dcOld_CompIrap = New DataColumn("Old_CompIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompIrap.MaxLength = 1
            Columns.Add(dcOld_CompIrap)
            dcOld_CompJ = New DataColumn("Old_CompJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompJ.MaxLength = 1
            Columns.Add(dcOld_CompJ)
            ' Old_CompK is the only column in this table with a bare K suffix apart from LasK. No
            ' Rich, Comp or Num column uses K.
            dcOld_CompK = New DataColumn("Old_CompK", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompK.MaxLength = 1
            Columns.Add(dcOld_CompK)
            dcOld_CompL = New DataColumn("Old_CompL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompL.MaxLength = 1
            Columns.Add(dcOld_CompL)
            dcOld_CompM = New DataColumn("Old_CompM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompM.MaxLength = 1
            Columns.Add(dcOld_CompM)
            dcOld_CompN = New DataColumn("Old_CompN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompN.MaxLength = 1
            Columns.Add(dcOld_CompN)
            ' Old_CompO has no O_I or O_II split, unlike the Rich and Comp groups. Mapping between
            ' them must go through code rather than a name rule.
            dcOld_CompO = New DataColumn("Old_CompO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompO.MaxLength = 1
            Columns.Add(dcOld_CompO)
            dcOld_CompP = New DataColumn("Old_CompP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompP.MaxLength = 1
            Columns.Add(dcOld_CompP)
            dcOld_CompQ = New DataColumn("Old_CompQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompQ.MaxLength = 1
            Columns.Add(dcOld_CompQ)
            dcOld_CompT = New DataColumn("Old_CompT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompT.MaxLength = 1
            Columns.Add(dcOld_CompT)
            dcOld_CompU = New DataColumn("Old_CompU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompU.MaxLength = 1
            Columns.Add(dcOld_CompU)
            dcOld_CompV = New DataColumn("Old_CompV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompV.MaxLength = 1
            Columns.Add(dcOld_CompV)
            dcOld_CompV_2 = New DataColumn("Old_CompV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompV_2.MaxLength = 1
            Columns.Add(dcOld_CompV_2)
            dcOld_CompW = New DataColumn("Old_CompW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompW.MaxLength = 1
            Columns.Add(dcOld_CompW)
            dcOld_CompX = New DataColumn("Old_CompX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompX.MaxLength = 1
            Columns.Add(dcOld_CompX)
            ' Old_CompS is added after Old_CompX, not between Old_CompQ and Old_CompT. The Old_
            ' block is therefore not in the same order as the Comp block.
            dcOld_CompS = New DataColumn("Old_CompS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompS.MaxLength = 1
            Columns.Add(dcOld_CompS)
            dcOld_CompComp = New DataColumn("Old_CompComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompComp.MaxLength = 1
            Columns.Add(dcOld_CompComp)
            dcOld_CompEC = New DataColumn("Old_CompEC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompEC.MaxLength = 1
            Columns.Add(dcOld_CompEC)
            dcOld_CompSocNoOp = New DataColumn("Old_CompSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompSocNoOp.MaxLength = 1
            Columns.Add(dcOld_CompSocNoOp)
            ' The _F columns cover only some suffixes; for example there is no CompW_F, CompAC_F
            ' or CompIrap_F. Code that builds an _F name for every Comp suffix must expect some to
            ' be absent.
            dcCompA_F = New DataColumn("CompA_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompA_F.MaxLength = 1
            Columns.Add(dcCompA_F)
            dcCompB_F = New DataColumn("CompB_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompB_F.MaxLength = 1
            Columns.Add(dcCompB_F)
            dcCompD_F = New DataColumn("CompD_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompD_F.MaxLength = 1
            Columns.Add(dcCompD_F)
            dcCompE_F = New DataColumn("CompE_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompE_F.MaxLength = 1
            Columns.Add(dcCompE_F)
            dcCompF_F = New DataColumn("CompF_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompF_F.MaxLength = 1
            Columns.Add(dcCompF_F)
            ' CompFC_F and CompOP_F come after CompF_F rather than at the start of the _F block.
            ' Their position differs from that of CompFC and CompOP in the Comp block.
            dcCompFC_F = New DataColumn("CompFC_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompFC_F.MaxLength = 1
            Columns.Add(dcCompFC_F)
            dcCompOP_F = New DataColumn("CompOP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompOP_F.MaxLength = 1
            Columns.Add(dcCompOP_F)
            dcCompG_F = New DataColumn("CompG_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompG_F.MaxLength = 1
            Columns.Add(dcCompG_F)
            dcCompTR_F = New DataColumn("CompTR_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompTR_F.MaxLength = 1
            Columns.Add(dcCompTR_F)
            dcCompH_F = New DataColumn("CompH_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompH_F.MaxLength = 1
            Columns.Add(dcCompH_F)
            dcCompJ_F = New DataColumn("CompJ_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompJ_F.MaxLength = 1
            Columns.Add(dcCompJ_F)
            dcCompL_F = New DataColumn("CompL_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompL_F.MaxLength = 1
            Columns.Add(dcCompL_F)
            dcCompM_F = New DataColumn("CompM_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompM_F.MaxLength = 1
            Columns.Add(dcCompM_F)
            dcCompN_F = New DataColumn("CompN_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompN_F.MaxLength = 1
            Columns.Add(dcCompN_F)
            ' CompO_F has no O_I or O_II variants, while the Comp block splits O into CompO_I,
            ' CompO_II, CompO_II_2 and CompO_II_3.
            dcCompO_F = New DataColumn("CompO_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_F.MaxLength = 1
            Columns.Add(dcCompO_F)
            dcCompP_F = New DataColumn("CompP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompP_F.MaxLength = 1
            Columns.Add(dcCompP_F)
            dcCompQ_F = New DataColumn("CompQ_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompQ_F.MaxLength = 1
            Columns.Add(dcCompQ_F)
            dcCompS_F = New DataColumn("CompS_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompS_F.MaxLength = 1
            Columns.Add(dcCompS_F)
            dcCompT_F = New DataColumn("CompT_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompT_F.MaxLength = 1
            Columns.Add(dcCompT_F)
            dcCompU_F = New DataColumn("CompU_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompU_F.MaxLength = 1
            Columns.Add(dcCompU_F)
            dcCompV_F = New DataColumn("CompV_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompV_F.MaxLength = 1
            Columns.Add(dcCompV_F)
            dcCompX_F = New DataColumn("CompX_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompX_F.MaxLength = 1
            Columns.Add(dcCompX_F)
            dcCompDI_F = New DataColumn("CompDI_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompDI_F.MaxLength = 1
            Columns.Add(dcCompDI_F)
            ' SituazPart holds up to 2 characters, one of the few short text columns longer than
            ' one. SituazPart_IRAP, added later, has the same limit.
            dcSituazPart = New DataColumn("SituazPart", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSituazPart.MaxLength = 2
            Columns.Add(dcSituazPart)
            ' NumIntSTS is Int16, so it holds at most 32,767. It is not part of the Num counter
            ' block that starts with NumBase.
            dcNumIntSTS = New DataColumn("NumIntSTS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIntSTS)
            ' TipoStampa is one-character text. DisplaySt, next, holds up to 18 characters.
            dcTipoStampa = New DataColumn("TipoStampa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTipoStampa.MaxLength = 1
            Columns.Add(dcTipoStampa)
            ' DisplaySt accepts at most 18 characters. Longer display strings are rejected on
            ' assignment rather than cut, so callers must shorten them first.
            dcDisplaySt = New DataColumn("DisplaySt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDisplaySt.MaxLength = 18
            Columns.Add(dcDisplaySt)
            ' M750Impegno and M750Impegno_IRAP are separate one-character columns with no enforced
            ' relation between them.
            dcM750Impegno = New DataColumn("M750Impegno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcM750Impegno.MaxLength = 1
            Columns.Add(dcM750Impegno)
            dcM750Impegno_IRAP = New DataColumn("M750Impegno_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcM750Impegno_IRAP.MaxLength = 1
            Columns.Add(dcM750Impegno_IRAP)
            ' Start of the Int16 counters. Each one starts as DBNull rather than 0, so a total
            ' must check for DBNull before converting. After conversion with CShort, adding two
            ' Short values of 20,000 each gives 40,000. That exceeds 32,767 and throws
            ' OverflowException, so sums should be widened to Integer first.
            dcNumBase = New DataColumn("NumBase", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumBase)
            dcNumA = New DataColumn("NumA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumA)
            dcNumB = New DataColumn("NumB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumB)
            dcNumD = New DataColumn("NumD", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumD)
            dcNumE = New DataColumn("NumE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumE)
            dcNumF = New DataColumn("NumF", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumF)
            dcNumG = New DataColumn("NumG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumG)
            dcNumTR = New DataColumn("NumTR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumTR)
            dcNumH = New DataColumn("NumH", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumH)
            ' The SezI, SezII and similar counters are Int16 columns independent of the letter
            ' counter before them. NumHSezI is not derived from NumH, and the table computes
            ' nothing from them.
            dcNumHSezI = New DataColumn("NumHSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumHSezI)
            dcNumJ = New DataColumn("NumJ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumJ)
            dcNumJSezI = New DataColumn("NumJSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumJSezI)
            dcNumL = New DataColumn("NumL", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumL)
            ' NumL1 and NumL2 are separate Int16 columns next to NumL. The digits are part of the
            ' names, not indexes into NumL.
            dcNumL1 = New DataColumn("NumL1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumL1)
            dcNumL2 = New DataColumn("NumL2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumL2)
            dcNumM = New DataColumn("NumM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumM)
            dcNumMSezI = New DataColumn("NumMSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezI)
            dcNumMSezII = New DataColumn("NumMSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezII)
            dcNumMSezIII = New DataColumn("NumMSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezIII)
            dcNumMSezIV = New DataColumn("NumMSezIV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezIV)
            dcNumMSezV = New DataColumn("NumMSezV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezV)
            dcNumMSezVII = New DataColumn("NumMSezVII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezVII)
            dcNumO = New DataColumn("NumO", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumO)
            dcNumOSezI = New DataColumn("NumOSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumOSezI)
            dcNumOSezII = New DataColumn("NumOSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumOSezII)
            dcNumP = New DataColumn("NumP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumP)
            dcNumQ = New DataColumn("NumQ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumQ)
            dcNumQSezIII = New DataColumn("NumQSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumQSezIII)
            ' NumQSezVIB and NumQSezXIX follow the same Int16 rule as the other section counters.
            ' Their names must be used exactly as written.
            dcNumQSezVIB = New DataColumn("NumQSezVIB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumQSezVIB)
            dcNumQSezXIX = New DataColumn("NumQSezXIX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumQSezXIX)
            dcNumS = New DataColumn("NumS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS)
            ' NumS_F, NumS_G and NumS_N are Int16 counters. They are distinct from the NumS_F_CFC
            ' and NumS_G_CFC columns added further down.
            dcNumS_F = New DataColumn("NumS_F", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_F)
            dcNumS_G = New DataColumn("NumS_G", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_G)
            dcNumS_N = New DataColumn("NumS_N", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_N)
            ' The NumS_Righi counters (S41, RAI, S401, S402 and later S45, S490, S45c15) are all
            ' Int16. Each is capped at 32,767 entries and starts as DBNull.
            dcNumS_RighiS41 = New DataColumn("NumS_RighiS41", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS41)
            ' Filler01 keeps bridator place in the column sequence. Removing it or moving it would
            ' change the ordinal of every column added after it, including all counters, stamps
            ' and checklist columns below.
            dcFiller01 = New DataColumn("Filler01", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFiller01)
            dcNumS_RighiRAI = New DataColumn("NumS_RighiRAI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiRAI)
            dcNumS_RighiS401 = New DataColumn("NumS_RighiS401", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS401)
            dcNumS_RighiS402 = New DataColumn("NumS_RighiS402", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS402)
            dcNumT = New DataColumn("NumT", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumT)
            dcNumTSezIII = New DataColumn("NumTSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumTSezIII)
            dcNumTSezPart = New DataColumn("NumTSezPart", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumTSezPart)
            dcNumTSezVIII = New DataColumn("NumTSezVIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumTSezVIII)
            dcNumU = New DataColumn("NumU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumU)
            dcNumUSezI = New DataColumn("NumUSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezI)
            dcNumUSezIIIA = New DataColumn("NumUSezIIIA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIA)
            dcNumUSezIIIB = New DataColumn("NumUSezIIIB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIB)
            ' NumUSezIIIC_3, _4 and _5 are three separate counters. No NumUSezIIIC column without
            ' a suffix exists.
            dcNumUSezIIIC_3 = New DataColumn("NumUSezIIIC_3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIC_3)
            dcNumUSezIIIC_4 = New DataColumn("NumUSezIIIC_4", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIC_4)
            dcNumUSezIIIC_5 = New DataColumn("NumUSezIIIC_5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIC_5)
            dcNumV = New DataColumn("NumV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumV)
            dcNumVSezI = New DataColumn("NumVSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumVSezI)
            dcNumVSezII = New DataColumn("NumVSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumVSezII)
            ' NumW_I is added before NumW, so bridator ordinal is one lower. Index-based code must not
            ' assume the plain counter comes first.
            dcNumW_I = New DataColumn("NumW_I", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumW_I)
            dcNumW = New DataColumn("NumW", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumW)
            ' NumAC, NumFC, NumOP and NumDI close the first Num block. Later counters such as
            ' NumX, NumOPSezI and the Num_Irap group are added far below.
            dcNumAC = New DataColumn("NumAC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumAC)
            dcNumFC = New DataColumn("NumFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumFC)
            dcNumOP = New DataColumn("NumOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumOP)
            dcNumDI = New DataColumn("NumDI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumDI)
            ' Start of the Las group of one-character columns. Like the other groups it starts as
            ' DBNull, and it contains LasK and LasO, which have no Rich or Comp counterpart.
            dcLasBase = New DataColumn("LasBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasBase.MaxLength = 1
            Columns.Add(dcLasBase)
            dcLasA = New DataColumn("LasA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasA.MaxLength = 1
            Columns.Add(dcLasA)
            dcLasB = New DataColumn("LasB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasB.MaxLength = 1
            Columns.Add(dcLasB)
            dcLasD = New DataColumn("LasD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasD.MaxLength = 1
            Columns.Add(dcLasD)
            dcLasE = New DataColumn("LasE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasE.MaxLength = 1
            Columns.Add(dcLasE)
            dcLasF = New DataColumn("LasF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasF.MaxLength = 1
            Columns.Add(dcLasF)
            dcLasG = New DataColumn("LasG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasG.MaxLength = 1
            Columns.Add(dcLasG)
            dcLasTR = New DataColumn("LasTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasTR.MaxLength = 1
            Columns.Add(dcLasTR)
            dcLasH = New DataColumn("LasH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasH.MaxLength = 1
            Columns.Add(dcLasH)
            dcLasJ = New DataColumn("LasJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasJ.MaxLength = 1
            Columns.Add(dcLasJ)
            dcLasK = New DataColumn("LasK", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasK.MaxLength = 1
            Columns.Add(dcLasK)
            dcLasL = New DataColumn("LasL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasL.MaxLength = 1
            Columns.Add(dcLasL)
            dcLasM = New DataColumn("LasM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasM.MaxLength = 1
            Columns.Add(dcLasM)
            dcLasN = New DataColumn("LasN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasN.MaxLength = 1
            Columns.Add(dcLasN)
            dcLasO = New DataColumn("LasO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasO.MaxLength = 1
            Columns.Add(dcLasO)
            dcLasP = New DataColumn("LasP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasP.MaxLength = 1
            Columns.Add(dcLasP)
            dcLasQ = New DataColumn("LasQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasQ.MaxLength = 1
            Columns.Add(dcLasQ)
            dcLasS = New DataColumn("LasS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasS.MaxLength = 1
            Columns.Add(dcLasS)
            dcLasT = New DataColumn("LasT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasT.MaxLength = 1
            Columns.Add(dcLasT)
            dcLasU = New DataColumn("LasU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasU.MaxLength = 1
            Columns.Add(dcLasU)
            dcLasV = New DataColumn("LasV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasV.MaxLength = 1
            Columns.Add(dcLasV)
            dcLasW = New DataColumn("LasW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasW.MaxLength = 1
            Columns.Add(dcLasW)
            dcLasX = New DataColumn("LasX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasX.MaxLength = 1
            Columns.Add(dcLasX)
            dcLasDI = New DataColumn("LasDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasDI.MaxLength = 1
            Columns.Add(dcLasDI)
            dcLasVO = New DataColumn("LasVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasVO.MaxLength = 1
            Columns.Add(dcLasVO)
            dcLasAC = New DataColumn("LasAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasAC.MaxLength = 1
            Columns.Add(dcLasAC)
            dcLasFC = New DataColumn("LasFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasFC.MaxLength = 1
            Columns.Add(dcLasFC)
            dcLasOP = New DataColumn("LasOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasOP.MaxLength = 1
            Columns.Add(dcLasOP)
            ' VistoConf and EsoneroVistoConf are one-character text. FlagEsoneroVistoConf, added
            ' near the end, is a separate Int16 column, so the exemption is spread over two
            ' columns of different types.
            dcVistoConf = New DataColumn("VistoConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVistoConf.MaxLength = 1
            Columns.Add(dcVistoConf)
            dcEsoneroVistoConf = New DataColumn("EsoneroVistoConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEsoneroVistoConf.MaxLength = 1
            Columns.Add(dcEsoneroVistoConf)
            ' DatPresenta holds up to 8 characters of text. Like the other date columns it sorts
            ' by characters, not by date value.
            dcDatPresenta = New DataColumn("DatPresenta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresenta.MaxLength = 8
            Columns.Add(dcDatPresenta)
            ' NumProtTel1 holds up to 17 characters and NumProtTel2, next, up to 6. The IRAP pair
            ' below uses the same two limits.
            dcNumProtTel1 = New DataColumn("NumProtTel1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumProtTel1.MaxLength = 17
            Columns.Add(dcNumProtTel1)
            dcNumProtTel2 = New DataColumn("NumProtTel2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumProtTel2.MaxLength = 6
            Columns.Add(dcNumProtTel2)
            ' TipoPres is Int16 even though most state columns around it are one-character text.
            ' Compare it with numbers, not with strings.
            dcTipoPres = New DataColumn("TipoPres", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTipoPres)
            ' CerTrib and ScritContab have no _IRAP twin, unlike VistoConf, DatPresenta and
            ' TipoPres. The IRAP block that follows does not mirror this block exactly.
            dcCerTrib = New DataColumn("CerTrib", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCerTrib.MaxLength = 1
            Columns.Add(dcCerTrib)
            dcScritContab = New DataColumn("ScritContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScritContab.MaxLength = 1
            Columns.Add(dcScritContab)
            ' InvioAvviso and RicezAvviso are independent one-character columns. Nothing in the
            ' table stops RicezAvviso being set while InvioAvviso is still DBNull.
            dcInvioAvviso = New DataColumn("InvioAvviso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInvioAvviso.MaxLength = 1
            Columns.Add(dcInvioAvviso)
            dcRicezAvviso = New DataColumn("RicezAvviso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicezAvviso.MaxLength = 1
            Columns.Add(dcRicezAvviso)
            ' Annotazioni accepts at most 20 characters. A longer note is rejected when set on the
            ' row rather than truncated, so the caller has to shorten it first.
            dcAnnotazioni = New DataColumn("Annotazioni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnotazioni.MaxLength = 20
            Columns.Add(dcAnnotazioni)
            ' Start of the IRAP copies of the filing columns, with the same limits as their plain
            ' twins: VistoConf 1, DatPresenta 8, NumProtTel1 17, NumProtTel2 6.
            dcVistoConf_IRAP = New DataColumn("VistoConf_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVistoConf_IRAP.MaxLength = 1
            Columns.Add(dcVistoConf_IRAP)
            dcDatPresenta_IRAP = New DataColumn("DatPresenta_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresenta_IRAP.MaxLength = 8
            Columns.Add(dcDatPresenta_IRAP)
            dcNumProtTel1_IRAP = New DataColumn("NumProtTel1_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumProtTel1_IRAP.MaxLength = 17
            Columns.Add(dcNumProtTel1_IRAP)
            dcNumProtTel2_IRAP = New DataColumn("NumProtTel2_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumProtTel2_IRAP.MaxLength = 6
            Columns.Add(dcNumProtTel2_IRAP)
            dcTipoPres_IRAP = New DataColumn("TipoPres_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTipoPres_IRAP)
            dcInvioAvviso_IRAP = New DataColumn("InvioAvviso_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInvioAvviso_IRAP.MaxLength = 1
            Columns.Add(dcInvioAvviso_IRAP)
            dcRicezAvviso_IRAP = New DataColumn("RicezAvviso_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicezAvviso_IRAP.MaxLength = 1
            Columns.Add(dcRicezAvviso_IRAP)
            ' InvioAltreCom_IRAP and RicezAltreCom_IRAP are added here, but their plain twins
            ' InvioAltreCom and RicezAltreCom appear much later. The two pairs sit far apart by
            ' ordinal.
            dcInvioAltreCom_IRAP = New DataColumn("InvioAltreCom_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInvioAltreCom_IRAP.MaxLength = 1
            Columns.Add(dcInvioAltreCom_IRAP)
            dcRicezAltreCom_IRAP = New DataColumn("RicezAltreCom_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicezAltreCom_IRAP.MaxLength = 1
            Columns.Add(dcRicezAltreCom_IRAP)
            ' Scartata_IRAP is a one-character flag with no plain Scartata column in this table.
            dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScartata_IRAP.MaxLength = 1
            Columns.Add(dcScartata_IRAP)
            ' Start of the change stamps, grouped in threes: a date of at most 8 characters, a
            ' time of at most 6 and an operator code of at most 10. Each triple is separate, so
            ' updating one stamp never refreshes another.
            dcVar_Data = New DataColumn("Var_Data", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Data.MaxLength = 8
            Columns.Add(dcVar_Data)
            dcVar_Ora = New DataColumn("Var_Ora", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Ora.MaxLength = 6
            Columns.Add(dcVar_Ora)
            ' Var_SiglaOp holds at most 10 characters. An operator code longer than that is
            ' rejected on assignment, and the same limit applies to every SiglaOp column in this
            ' table.
            dcVar_SiglaOp = New DataColumn("Var_SiglaOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_SiglaOp.MaxLength = 10
            Columns.Add(dcVar_SiglaOp)
            ' The _Studi stamp triple is kept apart from the plain Var_ triple. Each must be
            ' written explicitly when bridator own area changes.
            dcVar_Data_Studi = New DataColumn("Var_Data_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Data_Studi.MaxLength = 8
            Columns.Add(dcVar_Data_Studi)
            dcVar_Ora_Studi = New DataColumn("Var_Ora_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Ora_Studi.MaxLength = 6
            Columns.Add(dcVar_Ora_Studi)
            dcVar_SiglaOp_Studi = New DataColumn("Var_SiglaOp_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_SiglaOp_Studi.MaxLength = 10
            Columns.Add(dcVar_SiglaOp_Studi)
            dcVar_Data_Red = New DataColumn("Var_Data_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Data_Red.MaxLength = 8
            Columns.Add(dcVar_Data_Red)
            dcVar_Ora_Red = New DataColumn("Var_Ora_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Ora_Red.MaxLength = 6
            Columns.Add(dcVar_Ora_Red)
            dcVar_SiglaOp_Red = New DataColumn("Var_SiglaOp_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_SiglaOp_Red.MaxLength = 10
            Columns.Add(dcVar_SiglaOp_Red)
            ' DatCtrl, OraCtrl and SiglaOpCtrl form another stamp triple with the same 8, 6 and 10
            ' limits. The _Irap copy follows further down.
            dcDatCtrl = New DataColumn("DatCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatCtrl.MaxLength = 8
            Columns.Add(dcDatCtrl)
            dcOraCtrl = New DataColumn("OraCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraCtrl.MaxLength = 6
            Columns.Add(dcOraCtrl)
            dcSiglaOpCtrl = New DataColumn("SiglaOpCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOpCtrl.MaxLength = 10
            Columns.Add(dcSiglaOpCtrl)
            dcData_Sta = New DataColumn("Data_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcData_Sta.MaxLength = 8
            Columns.Add(dcData_Sta)
            dcOra_Sta = New DataColumn("Ora_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOra_Sta.MaxLength = 6
            Columns.Add(dcOra_Sta)
            dcSiglaOp_Sta = New DataColumn("SiglaOp_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOp_Sta.MaxLength = 10
            Columns.Add(dcSiglaOp_Sta)
            ' DatVarForn and OraVarForn are followed by SiglaOp_Sca rather than a matching
            ' SiglaOpForn. The operator column for this pair has a different name, which
            ' name-based code must follow.
            dcDatVarForn = New DataColumn("DatVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarForn.MaxLength = 8
            Columns.Add(dcDatVarForn)
            dcOraVarForn = New DataColumn("OraVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarForn.MaxLength = 6
            Columns.Add(dcOraVarForn)
            dcSiglaOp_Sca = New DataColumn("SiglaOp_Sca", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOp_Sca.MaxLength = 10
            Columns.Add(dcSiglaOp_Sca)
            ' The _Irap stamp triples repeat the plain ones with the same limits. Mixed suffix
            ' spellings (_Irap here, _IRAP elsewhere) are both in use, so names must be copied
            ' exactly.
            dcVar_Data_Irap = New DataColumn("Var_Data_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Data_Irap.MaxLength = 8
            Columns.Add(dcVar_Data_Irap)
            dcVar_Ora_Irap = New DataColumn("Var_Ora_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Ora_Irap.MaxLength = 6
            Columns.Add(dcVar_Ora_Irap)
            dcVar_SiglaOp_Irap = New DataColumn("Var_SiglaOp_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_SiglaOp_Irap.MaxLength = 10
            Columns.Add(dcVar_SiglaOp_Irap)
            dcDatCtrl_Irap = New DataColumn("DatCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatCtrl_Irap.MaxLength = 8
            Columns.Add(dcDatCtrl_Irap)
            dcOraCtrl_Irap = New DataColumn("OraCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraCtrl_Irap.MaxLength = 6
            Columns.Add(dcOraCtrl_Irap)
            dcSiglaOpCtrl_Irap = New DataColumn("SiglaOpCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOpCtrl_Irap.MaxLength = 10
            Columns.Add(dcSiglaOpCtrl_Irap)
            dcData_Sta_Irap = New DataColumn("Data_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcData_Sta_Irap.MaxLength = 8
            Columns.Add(dcData_Sta_Irap)
            dcOra_Sta_Irap = New DataColumn("Ora_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOra_Sta_Irap.MaxLength = 6
            Columns.Add(dcOra_Sta_Irap)
            dcSiglaOp_Sta_Irap = New DataColumn("SiglaOp_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOp_Sta_Irap.MaxLength = 10
            Columns.Add(dcSiglaOp_Sta_Irap)
            dcDatVarForn_Irap = New DataColumn("DatVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarForn_Irap.MaxLength = 8
            Columns.Add(dcDatVarForn_Irap)
            dcOraVarForn_Irap = New DataColumn("OraVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarForn_Irap.MaxLength = 6
            Columns.Add(dcOraVarForn_Irap)
            dcSiglaOp_Sca_Irap = New DataColumn("SiglaOp_Sca_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOp_Sca_Irap.MaxLength = 10
            Columns.Add(dcSiglaOp_Sca_Irap)
            ' CompTer and CompFab are one-character flags. Their counters NumIns_Ter and
            ' NumIns_Fab, added below, are Int64.
            dcCompTer = New DataColumn("CompTer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompTer.MaxLength = 1
            Columns.Add(dcCompTer)
            dcCompFab = New DataColumn("CompFab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompFab.MaxLength = 1
            Columns.Add(dcCompFab)
            ' Messaggi is Int16, while EseguiMes on the next line is one-character text. The two
            ' columns need different comparisons.
            dcMessaggi = New DataColumn("Messaggi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcMessaggi)
            dcEseguiMes = New DataColumn("EseguiMes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEseguiMes.MaxLength = 1
            Columns.Add(dcEseguiMes)
            ' GestF24 is Int16. DaCalcolare after it is one-character text.
            dcGestF24 = New DataColumn("GestF24", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcGestF24)
            dcDaCalcolare = New DataColumn("DaCalcolare", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDaCalcolare.MaxLength = 1
            Columns.Add(dcDaCalcolare)
            ' NumS_F_CFC and NumS_G_CFC are Int16, separate from NumS_F and NumS_G added earlier.
            ' Nothing keeps them in step.
            dcNumS_F_CFC = New DataColumn("NumS_F_CFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_F_CFC)
            dcNumS_G_CFC = New DataColumn("NumS_G_CFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_G_CFC)
            ' The NumIns_ columns are Int64, unlike the Int16 Num counters. They can hold values
            ' up to 9,223,372,036,854,775,807, so reading one into a Short or Integer variable
            ' needs a range check first.
            dcNumIns_Ter = New DataColumn("NumIns_Ter", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_Ter)
            dcNumIns_Fab = New DataColumn("NumIns_Fab", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_Fab)
            dcNumIns_RO_I = New DataColumn("NumIns_RO_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RO_I)
            dcNumIns_RO_II = New DataColumn("NumIns_RO_II", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RO_II)
            dcNumIns_RP = New DataColumn("NumIns_RP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RP)
            dcNumIns_RV_I = New DataColumn("NumIns_RV_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RV_I)
            dcNumIns_RW = New DataColumn("NumIns_RW", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RW)
            ' DicErrRedditi and DicErrStudi are separate one-character flags with no enforced
            ' relation.
            dcDicErrRedditi = New DataColumn("DicErrRedditi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicErrRedditi.MaxLength = 1
            Columns.Add(dcDicErrRedditi)
            dcDicErrStudi = New DataColumn("DicErrStudi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicErrStudi.MaxLength = 1
            Columns.Add(dcDicErrStudi)
            ' DatVarRERFRG and OraVarRERFRG are a date and time pair with no operator column. The
            ' same pattern is used by the Ger, F24, Conv, Omn and several later pairs.
            dcDatVarRERFRG = New DataColumn("DatVarRERFRG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarRERFRG.MaxLength = 8
            Columns.Add(dcDatVarRERFRG)
            dcOraVarRERFRG = New DataColumn("OraVarRERFRG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarRERFRG.MaxLength = 6
            Columns.Add(dcOraVarRERFRG)
            dcDatVarGer = New DataColumn("DatVarGer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarGer.MaxLength = 8
            Columns.Add(dcDatVarGer)
            dcOraVarGer = New DataColumn("OraVarGer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarGer.MaxLength = 6
            Columns.Add(dcOraVarGer)
            ' LasStaUni and Ricalcola750 are one-character flags.
            dcLasStaUni = New DataColumn("LasStaUni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasStaUni.MaxLength = 1
            Columns.Add(dcLasStaUni)
            dcRicalcola750 = New DataColumn("Ricalcola750", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicalcola750.MaxLength = 1
            Columns.Add(dcRicalcola750)
            ' Forzatura_Irap is Int16 like Forzatura, and has the same -32,768 to 32,767 range.
            dcForzatura_Irap = New DataColumn("Forzatura_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcForzatura_Irap)
            dcSituazPart_IRAP = New DataColumn("SituazPart_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSituazPart_IRAP.MaxLength = 2
            Columns.Add(dcSituazPart_IRAP)
            ' CompIP_F, CompIR_F and CompIS_F are one-character flags. The Las and Num columns
            ' with the same IP, IR and IS suffixes follow.
            dcCompIP_F = New DataColumn("CompIP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIP_F.MaxLength = 1
            Columns.Add(dcCompIP_F)
            dcCompIR_F = New DataColumn("CompIR_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIR_F.MaxLength = 1
            Columns.Add(dcCompIR_F)
            dcCompIS_F = New DataColumn("CompIS_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIS_F.MaxLength = 1
            Columns.Add(dcCompIS_F)
            dcLasIrapBase = New DataColumn("LasIrapBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasIrapBase.MaxLength = 1
            Columns.Add(dcLasIrapBase)
            dcLasIrapIP = New DataColumn("LasIrapIP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasIrapIP.MaxLength = 1
            Columns.Add(dcLasIrapIP)
            dcLasIrapIR = New DataColumn("LasIrapIR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasIrapIR.MaxLength = 1
            Columns.Add(dcLasIrapIR)
            dcLasIrapIS = New DataColumn("LasIrapIS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasIrapIS.MaxLength = 1
            Columns.Add(dcLasIrapIS)
            ' The Num_Irap counters are Int16, like the main Num block. They are named with an
            ' underscore after Num, unlike NumA or NumB.
            dcNum_Irap = New DataColumn("Num_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNum_Irap)
            dcNum_Irap_SezV = New DataColumn("Num_Irap_SezV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNum_Irap_SezV)
            dcNum_IrapIR = New DataColumn("Num_IrapIR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNum_IrapIR)
            dcNum_IrapIS = New DataColumn("Num_IrapIS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNum_IrapIS)
            ' BlackOut is a one-character flag. The DatVarF24 and OraVarF24 pair after it has no
            ' operator column.
            dcBlackOut = New DataColumn("BlackOut", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcBlackOut.MaxLength = 1
            Columns.Add(dcBlackOut)
            dcDatVarF24 = New DataColumn("DatVarF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarF24.MaxLength = 8
            Columns.Add(dcDatVarF24)
            dcOraVarF24 = New DataColumn("OraVarF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarF24.MaxLength = 6
            Columns.Add(dcOraVarF24)
            ' Each checklist item is stored as three independent one-character columns: Yes, No
            ' and UnNec. This table does not stop more than one of the three from being set, or
            ' all three from being DBNull. Code that reads an answer has to decide itself which
            ' column wins.
            dcChkLst_LettYes = New DataColumn("ChkLst_LettYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettYes.MaxLength = 1
            Columns.Add(dcChkLst_LettYes)
            dcChkLst_LettNo = New DataColumn("ChkLst_LettNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettNo.MaxLength = 1
            Columns.Add(dcChkLst_LettNo)
            dcChkLst_LettUnNec = New DataColumn("ChkLst_LettUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettUnNec.MaxLength = 1
            Columns.Add(dcChkLst_LettUnNec)
            dcChkLst_DocYes = New DataColumn("ChkLst_DocYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DocYes.MaxLength = 1
            Columns.Add(dcChkLst_DocYes)
            dcChkLst_DocNo = New DataColumn("ChkLst_DocNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DocNo.MaxLength = 1
            Columns.Add(dcChkLst_DocNo)
            dcChkLst_DocUnNec = New DataColumn("ChkLst_DocUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DocUnNec.MaxLength = 1
            Columns.Add(dcChkLst_DocUnNec)
            dcChkLst_ConvYes = New DataColumn("ChkLst_ConvYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConvYes.MaxLength = 1
            Columns.Add(dcChkLst_ConvYes)
            dcChkLst_ConvNo = New DataColumn("ChkLst_ConvNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConvNo.MaxLength = 1
            Columns.Add(dcChkLst_ConvNo)
            dcChkLst_ConvUnNec = New DataColumn("ChkLst_ConvUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConvUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ConvUnNec)
            dcChkLst_AnagYes = New DataColumn("ChkLst_AnagYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnagYes.MaxLength = 1
            Columns.Add(dcChkLst_AnagYes)
            dcChkLst_AnagNo = New DataColumn("ChkLst_AnagNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnagNo.MaxLength = 1
            Columns.Add(dcChkLst_AnagNo)
            dcChkLst_AnagUnNec = New DataColumn("ChkLst_AnagUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnagUnNec.MaxLength = 1
            Columns.Add(dcChkLst_AnagUnNec)
            dcChkLst_RappYes = New DataColumn("ChkLst_RappYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RappYes.MaxLength = 1
            Columns.Add(dcChkLst_RappYes)
            dcChkLst_RappNo = New DataColumn("ChkLst_RappNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RappNo.MaxLength = 1
            Columns.Add(dcChkLst_RappNo)
            dcChkLst_RappUnNec = New DataColumn("ChkLst_RappUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RappUnNec.MaxLength = 1
            Columns.Add(dcChkLst_RappUnNec)
            dcChkLst_AmmYes = New DataColumn("ChkLst_AmmYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AmmYes.MaxLength = 1
            Columns.Add(dcChkLst_AmmYes)
            dcChkLst_AmmNo = New DataColumn("ChkLst_AmmNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AmmNo.MaxLength = 1
            Columns.Add(dcChkLst_AmmNo)
            dcChkLst_AmmUnNec = New DataColumn("ChkLst_AmmUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AmmUnNec.MaxLength = 1
            Columns.Add(dcChkLst_AmmUnNec)
            dcChkLst_SociYes = New DataColumn("ChkLst_SociYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_SociYes.MaxLength = 1
            Columns.Add(dcChkLst_SociYes)
            dcChkLst_SociNo = New DataColumn("ChkLst_SociNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_SociNo.MaxLength = 1
            Columns.Add(dcChkLst_SociNo)
            dcChkLst_SociUnNec = New DataColumn("ChkLst_SociUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_SociUnNec.MaxLength = 1
            Columns.Add(dcChkLst_SociUnNec)
            dcChkLst_PartYes = New DataColumn("ChkLst_PartYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PartYes.MaxLength = 1
            Columns.Add(dcChkLst_PartYes)
            dcChkLst_PartNo = New DataColumn("ChkLst_PartNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PartNo.MaxLength = 1
            Columns.Add(dcChkLst_PartNo)
            dcChkLst_PartUnNec = New DataColumn("ChkLst_PartUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PartUnNec.MaxLength = 1
            Columns.Add(dcChkLst_PartUnNec)
            ' TraDaF24 and, later, TraInF24 are two different checklist items, each with bridator own
            ' Yes, No and UnNec columns.
            dcChkLst_TraDaF24Yes = New DataColumn("ChkLst_TraDaF24Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraDaF24Yes.MaxLength = 1
            Columns.Add(dcChkLst_TraDaF24Yes)
            dcChkLst_TraDaF24No = New DataColumn("ChkLst_TraDaF24No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraDaF24No.MaxLength = 1
            Columns.Add(dcChkLst_TraDaF24No)
            dcChkLst_TraDaF24UnNec = New DataColumn("ChkLst_TraDaF24UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraDaF24UnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraDaF24UnNec)
            dcChkLst_GetImmoYes = New DataColumn("ChkLst_GetImmoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_GetImmoYes.MaxLength = 1
            Columns.Add(dcChkLst_GetImmoYes)
            dcChkLst_GetImmoNo = New DataColumn("ChkLst_GetImmoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_GetImmoNo.MaxLength = 1
            Columns.Add(dcChkLst_GetImmoNo)
            dcChkLst_GetImmoUnNec = New DataColumn("ChkLst_GetImmoUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_GetImmoUnNec.MaxLength = 1
            Columns.Add(dcChkLst_GetImmoUnNec)
            dcChkLst_TraIvaYes = New DataColumn("ChkLst_TraIvaYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraIvaYes.MaxLength = 1
            Columns.Add(dcChkLst_TraIvaYes)
            dcChkLst_TraIvaNo = New DataColumn("ChkLst_TraIvaNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraIvaNo.MaxLength = 1
            Columns.Add(dcChkLst_TraIvaNo)
            dcChkLst_TraIvaUnNec = New DataColumn("ChkLst_TraIvaUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraIvaUnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraIvaUnNec)
            dcChkLst_TraImpYes = New DataColumn("ChkLst_TraImpYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraImpYes.MaxLength = 1
            Columns.Add(dcChkLst_TraImpYes)
            dcChkLst_TraImpNo = New DataColumn("ChkLst_TraImpNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraImpNo.MaxLength = 1
            Columns.Add(dcChkLst_TraImpNo)
            dcChkLst_TraImpUnNec = New DataColumn("ChkLst_TraImpUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraImpUnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraImpUnNec)
            dcChkLst_TraBilYes = New DataColumn("ChkLst_TraBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraBilYes.MaxLength = 1
            Columns.Add(dcChkLst_TraBilYes)
            dcChkLst_TraBilNo = New DataColumn("ChkLst_TraBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraBilNo.MaxLength = 1
            Columns.Add(dcChkLst_TraBilNo)
            dcChkLst_TraBilUnNec = New DataColumn("ChkLst_TraBilUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraBilUnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraBilUnNec)
            dcChkLst_TraContYes = New DataColumn("ChkLst_TraContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraContYes.MaxLength = 1
            Columns.Add(dcChkLst_TraContYes)
            dcChkLst_TraContNo = New DataColumn("ChkLst_TraContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraContNo.MaxLength = 1
            Columns.Add(dcChkLst_TraContNo)
            dcChkLst_TraContUnNec = New DataColumn("ChkLst_TraContUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraContUnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraContUnNec)
            dcChkLst_PagheYes = New DataColumn("ChkLst_PagheYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PagheYes.MaxLength = 1
            Columns.Add(dcChkLst_PagheYes)
            dcChkLst_PagheNo = New DataColumn("ChkLst_PagheNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PagheNo.MaxLength = 1
            Columns.Add(dcChkLst_PagheNo)
            dcChkLst_PagheUnNec = New DataColumn("ChkLst_PagheUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PagheUnNec.MaxLength = 1
            Columns.Add(dcChkLst_PagheUnNec)
            dcChkLst_QuaRFRGYes = New DataColumn("ChkLst_QuaRFRGYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaRFRGYes.MaxLength = 1
            Columns.Add(dcChkLst_QuaRFRGYes)
            dcChkLst_QuaRFRGNo = New DataColumn("ChkLst_QuaRFRGNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaRFRGNo.MaxLength = 1
            Columns.Add(dcChkLst_QuaRFRGNo)
            dcChkLst_QuaRFRGUnNec = New DataColumn("ChkLst_QuaRFRGUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaRFRGUnNec.MaxLength = 1
            Columns.Add(dcChkLst_QuaRFRGUnNec)
            dcChkLst_ISAYes = New DataColumn("ChkLst_ISAYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ISAYes.MaxLength = 1
            Columns.Add(dcChkLst_ISAYes)
            dcChkLst_ISANo = New DataColumn("ChkLst_ISANo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ISANo.MaxLength = 1
            Columns.Add(dcChkLst_ISANo)
            dcChkLst_ISAUnNec = New DataColumn("ChkLst_ISAUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ISAUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ISAUnNec)
            dcChkLst_AnomYes = New DataColumn("ChkLst_AnomYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnomYes.MaxLength = 1
            Columns.Add(dcChkLst_AnomYes)
            dcChkLst_AnomNo = New DataColumn("ChkLst_AnomNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnomNo.MaxLength = 1
            Columns.Add(dcChkLst_AnomNo)
            dcChkLst_AnomUnNec = New DataColumn("ChkLst_AnomUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnomUnNec.MaxLength = 1
            Columns.Add(dcChkLst_AnomUnNec)
            dcChkLst_CompYes = New DataColumn("ChkLst_CompYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompYes.MaxLength = 1
            Columns.Add(dcChkLst_CompYes)
            dcChkLst_CompNo = New DataColumn("ChkLst_CompNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompNo.MaxLength = 1
            Columns.Add(dcChkLst_CompNo)
            dcChkLst_CompUnNec = New DataColumn("ChkLst_CompUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompUnNec.MaxLength = 1
            Columns.Add(dcChkLst_CompUnNec)
            dcChkLst_TraInF24Yes = New DataColumn("ChkLst_TraInF24Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraInF24Yes.MaxLength = 1
            Columns.Add(dcChkLst_TraInF24Yes)
            dcChkLst_TraInF24No = New DataColumn("ChkLst_TraInF24No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraInF24No.MaxLength = 1
            Columns.Add(dcChkLst_TraInF24No)
            dcChkLst_TraInF24UnNec = New DataColumn("ChkLst_TraInF24UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraInF24UnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraInF24UnNec)
            dcChkLst_QuaVerYes = New DataColumn("ChkLst_QuaVerYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaVerYes.MaxLength = 1
            Columns.Add(dcChkLst_QuaVerYes)
            dcChkLst_QuaVerNo = New DataColumn("ChkLst_QuaVerNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaVerNo.MaxLength = 1
            Columns.Add(dcChkLst_QuaVerNo)
            dcChkLst_QuaVerUnNec = New DataColumn("ChkLst_QuaVerUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaVerUnNec.MaxLength = 1
            Columns.Add(dcChkLst_QuaVerUnNec)
            dcChkLst_TraRH740Yes = New DataColumn("ChkLst_TraRH740Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraRH740Yes.MaxLength = 1
            Columns.Add(dcChkLst_TraRH740Yes)
            dcChkLst_TraRH740No = New DataColumn("ChkLst_TraRH740No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraRH740No.MaxLength = 1
            Columns.Add(dcChkLst_TraRH740No)
            dcChkLst_TraRH740UnNec = New DataColumn("ChkLst_TraRH740UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraRH740UnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraRH740UnNec)
            dcChkLst_StRipUtYes = New DataColumn("ChkLst_StRipUtYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_StRipUtYes.MaxLength = 1
            Columns.Add(dcChkLst_StRipUtYes)
            dcChkLst_StRipUtNo = New DataColumn("ChkLst_StRipUtNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_StRipUtNo.MaxLength = 1
            Columns.Add(dcChkLst_StRipUtNo)
            dcChkLst_StRipUtUnNec = New DataColumn("ChkLst_StRipUtUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_StRipUtUnNec.MaxLength = 1
            Columns.Add(dcChkLst_StRipUtUnNec)
            dcChkLst_ImpTelYes = New DataColumn("ChkLst_ImpTelYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTelYes.MaxLength = 1
            Columns.Add(dcChkLst_ImpTelYes)
            dcChkLst_ImpTelNo = New DataColumn("ChkLst_ImpTelNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTelNo.MaxLength = 1
            Columns.Add(dcChkLst_ImpTelNo)
            dcChkLst_ImpTelUnNec = New DataColumn("ChkLst_ImpTelUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTelUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ImpTelUnNec)
            ' ChkLst_ImpTel_I is a separate checklist item from ChkLst_ImpTel, with bridator own three
            ' columns.
            dcChkLst_ImpTel_IYes = New DataColumn("ChkLst_ImpTel_IYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTel_IYes.MaxLength = 1
            Columns.Add(dcChkLst_ImpTel_IYes)
            dcChkLst_ImpTel_INo = New DataColumn("ChkLst_ImpTel_INo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTel_INo.MaxLength = 1
            Columns.Add(dcChkLst_ImpTel_INo)
            dcChkLst_ImpTel_IUnNec = New DataColumn("ChkLst_ImpTel_IUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTel_IUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ImpTel_IUnNec)
            dcChkLst_LettSalYes = New DataColumn("ChkLst_LettSalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettSalYes.MaxLength = 1
            Columns.Add(dcChkLst_LettSalYes)
            dcChkLst_LettSalNo = New DataColumn("ChkLst_LettSalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettSalNo.MaxLength = 1
            Columns.Add(dcChkLst_LettSalNo)
            dcChkLst_LettSalUnNec = New DataColumn("ChkLst_LettSalUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettSalUnNec.MaxLength = 1
            Columns.Add(dcChkLst_LettSalUnNec)
            dcChkLst_LettAccYes = New DataColumn("ChkLst_LettAccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettAccYes.MaxLength = 1
            Columns.Add(dcChkLst_LettAccYes)
            dcChkLst_LettAccNo = New DataColumn("ChkLst_LettAccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettAccNo.MaxLength = 1
            Columns.Add(dcChkLst_LettAccNo)
            dcChkLst_LettAccUnNec = New DataColumn("ChkLst_LettAccUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettAccUnNec.MaxLength = 1
            Columns.Add(dcChkLst_LettAccUnNec)
            dcChkLst_AbLasYes = New DataColumn("ChkLst_AbLasYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AbLasYes.MaxLength = 1
            Columns.Add(dcChkLst_AbLasYes)
            dcChkLst_AbLasNo = New DataColumn("ChkLst_AbLasNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AbLasNo.MaxLength = 1
            Columns.Add(dcChkLst_AbLasNo)
            dcChkLst_AbLasUnNec = New DataColumn("ChkLst_AbLasUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AbLasUnNec.MaxLength = 1
            Columns.Add(dcChkLst_AbLasUnNec)
            ' DatVarFornTmp and OraVarFornTmp stamp the FornTemp checklist item that follows. The
            ' IRP pair after it is named DatVarFTmp_IRP, with the suffix _IRP, not _IRAP.
            dcDatVarFornTmp = New DataColumn("DatVarFornTmp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarFornTmp.MaxLength = 8
            Columns.Add(dcDatVarFornTmp)
            dcOraVarFornTmp = New DataColumn("OraVarFornTmp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarFornTmp.MaxLength = 6
            Columns.Add(dcOraVarFornTmp)
            dcChkLst_FornTempYes = New DataColumn("ChkLst_FornTempYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornTempYes.MaxLength = 1
            Columns.Add(dcChkLst_FornTempYes)
            dcChkLst_FornTempNo = New DataColumn("ChkLst_FornTempNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornTempNo.MaxLength = 1
            Columns.Add(dcChkLst_FornTempNo)
            dcChkLst_FornTempUnNec = New DataColumn("ChkLst_FornTempUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornTempUnNec.MaxLength = 1
            Columns.Add(dcChkLst_FornTempUnNec)
            ' The FTmp_IRP date and time keep the 8 and 6 character limits of the other stamps
            ' despite the shorter name.
            dcDatVarFTmp_IRP = New DataColumn("DatVarFTmp_IRP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarFTmp_IRP.MaxLength = 8
            Columns.Add(dcDatVarFTmp_IRP)
            dcOraVarFTmp_IRP = New DataColumn("OraVarFTmp_IRP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarFTmp_IRP.MaxLength = 6
            Columns.Add(dcOraVarFTmp_IRP)
            dcChkLst_FTmp_IRPYes = New DataColumn("ChkLst_FTmp_IRPYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FTmp_IRPYes.MaxLength = 1
            Columns.Add(dcChkLst_FTmp_IRPYes)
            dcChkLst_FTmp_IRPNo = New DataColumn("ChkLst_FTmp_IRPNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FTmp_IRPNo.MaxLength = 1
            Columns.Add(dcChkLst_FTmp_IRPNo)
            dcChkLst_FTmp_IRPUnNec = New DataColumn("ChkLst_FTmp_IRPUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FTmp_IRPUnNec.MaxLength = 1
            Columns.Add(dcChkLst_FTmp_IRPUnNec)
            ' ChkLst_Forn and ChkLst_FornIRAP are two separate checklist items, each with Yes, No
            ' and UnNec columns.
            dcChkLst_FornYes = New DataColumn("ChkLst_FornYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornYes.MaxLength = 1
            Columns.Add(dcChkLst_FornYes)
            dcChkLst_FornNo = New DataColumn("ChkLst_FornNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornNo.MaxLength = 1
            Columns.Add(dcChkLst_FornNo)
            dcChkLst_FornUnNec = New DataColumn("ChkLst_FornUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornUnNec.MaxLength = 1
            Columns.Add(dcChkLst_FornUnNec)
            dcChkLst_FornIRAPYes = New DataColumn("ChkLst_FornIRAPYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornIRAPYes.MaxLength = 1
            Columns.Add(dcChkLst_FornIRAPYes)
            dcChkLst_FornIRAPNo = New DataColumn("ChkLst_FornIRAPNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornIRAPNo.MaxLength = 1
            Columns.Add(dcChkLst_FornIRAPNo)
            dcChkLst_FornIRAPUnNec = New DataColumn("ChkLst_FornIRAPUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornIRAPUnNec.MaxLength = 1
            Columns.Add(dcChkLst_FornIRAPUnNec)
            ' The extra checklist entries are ten fixed slots, Altro01 through Altro10. Each slot
            ' has Cod (3 characters), Dex (100 characters), Yes and No. An eleventh entry would
            ' need four new columns, not a new row.
            dcChkLst_Altro01Cod = New DataColumn("ChkLst_Altro01Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro01Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro01Cod)
            ' The Dex columns accept up to 100 characters, the longest text limit in this table.
            dcChkLst_Altro01Dex = New DataColumn("ChkLst_Altro01Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro01Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro01Dex)
            ' The Altro slots have only Yes and No and no UnNec column. A loop written for the
            ' three-column checklist items cannot be reused on them unchanged.
            dcChkLst_Altro01Yes = New DataColumn("ChkLst_Altro01Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro01Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro01Yes)
            dcChkLst_Altro01No = New DataColumn("ChkLst_Altro01No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro01No.MaxLength = 1
            Columns.Add(dcChkLst_Altro01No)
            dcChkLst_Altro02Cod = New DataColumn("ChkLst_Altro02Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro02Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro02Cod)
            dcChkLst_Altro02Dex = New DataColumn("ChkLst_Altro02Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro02Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro02Dex)
            dcChkLst_Altro02Yes = New DataColumn("ChkLst_Altro02Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro02Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro02Yes)
            dcChkLst_Altro02No = New DataColumn("ChkLst_Altro02No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro02No.MaxLength = 1
            Columns.Add(dcChkLst_Altro02No)
            dcChkLst_Altro03Cod = New DataColumn("ChkLst_Altro03Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro03Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro03Cod)
            dcChkLst_Altro03Dex = New DataColumn("ChkLst_Altro03Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro03Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro03Dex)
            dcChkLst_Altro03Yes = New DataColumn("ChkLst_Altro03Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro03Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro03Yes)
            dcChkLst_Altro03No = New DataColumn("ChkLst_Altro03No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro03No.MaxLength = 1
            Columns.Add(dcChkLst_Altro03No)
            dcChkLst_Altro04Cod = New DataColumn("ChkLst_Altro04Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro04Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro04Cod)
            dcChkLst_Altro04Dex = New DataColumn("ChkLst_Altro04Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro04Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro04Dex)
            dcChkLst_Altro04Yes = New DataColumn("ChkLst_Altro04Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro04Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro04Yes)
            dcChkLst_Altro04No = New DataColumn("ChkLst_Altro04No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro04No.MaxLength = 1
            Columns.Add(dcChkLst_Altro04No)
            dcChkLst_Altro05Cod = New DataColumn("ChkLst_Altro05Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro05Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro05Cod)
            dcChkLst_Altro05Dex = New DataColumn("ChkLst_Altro05Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro05Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro05Dex)
            dcChkLst_Altro05Yes = New DataColumn("ChkLst_Altro05Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro05Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro05Yes)
            dcChkLst_Altro05No = New DataColumn("ChkLst_Altro05No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro05No.MaxLength = 1
            Columns.Add(dcChkLst_Altro05No)
            dcChkLst_Altro06Cod = New DataColumn("ChkLst_Altro06Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro06Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro06Cod)
            dcChkLst_Altro06Dex = New DataColumn("ChkLst_Altro06Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro06Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro06Dex)
            dcChkLst_Altro06Yes = New DataColumn("ChkLst_Altro06Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro06Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro06Yes)
            dcChkLst_Altro06No = New DataColumn("ChkLst_Altro06No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro06No.MaxLength = 1
            Columns.Add(dcChkLst_Altro06No)
            dcChkLst_Altro07Cod = New DataColumn("ChkLst_Altro07Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro07Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro07Cod)
            dcChkLst_Altro07Dex = New DataColumn("ChkLst_Altro07Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro07Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro07Dex)
            dcChkLst_Altro07Yes = New DataColumn("ChkLst_Altro07Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro07Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro07Yes)
            dcChkLst_Altro07No = New DataColumn("ChkLst_Altro07No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro07No.MaxLength = 1
            Columns.Add(dcChkLst_Altro07No)
            dcChkLst_Altro08Cod = New DataColumn("ChkLst_Altro08Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro08Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro08Cod)
            dcChkLst_Altro08Dex = New DataColumn("ChkLst_Altro08Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro08Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro08Dex)
            dcChkLst_Altro08Yes = New DataColumn("ChkLst_Altro08Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro08Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro08Yes)
            dcChkLst_Altro08No = New DataColumn("ChkLst_Altro08No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro08No.MaxLength = 1
            Columns.Add(dcChkLst_Altro08No)
            dcChkLst_Altro09Cod = New DataColumn("ChkLst_Altro09Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro09Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro09Cod)
            dcChkLst_Altro09Dex = New DataColumn("ChkLst_Altro09Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro09Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro09Dex)
            dcChkLst_Altro09Yes = New DataColumn("ChkLst_Altro09Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro09Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro09Yes)
            dcChkLst_Altro09No = New DataColumn("ChkLst_Altro09No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro09No.MaxLength = 1
            Columns.Add(dcChkLst_Altro09No)
            dcChkLst_Altro10Cod = New DataColumn("ChkLst_Altro10Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro10Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro10Cod)
            dcChkLst_Altro10Dex = New DataColumn("ChkLst_Altro10Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro10Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro10Dex)
            dcChkLst_Altro10Yes = New DataColumn("ChkLst_Altro10Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro10Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro10Yes)
            dcChkLst_Altro10No = New DataColumn("ChkLst_Altro10No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro10No.MaxLength = 1
            Columns.Add(dcChkLst_Altro10No)
            ' ProvConv is Int16. The DatVarConv and OraVarConv pair after it is plain text.
            dcProvConv = New DataColumn("ProvConv", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcProvConv)
            dcDatVarConv = New DataColumn("DatVarConv", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarConv.MaxLength = 8
            Columns.Add(dcDatVarConv)
            dcOraVarConv = New DataColumn("OraVarConv", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarConv.MaxLength = 6
            Columns.Add(dcOraVarConv)
            dcDatVarOmn = New DataColumn("DatVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarOmn.MaxLength = 8
            Columns.Add(dcDatVarOmn)
            dcOraVarOmn = New DataColumn("OraVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarOmn.MaxLength = 6
            Columns.Add(dcOraVarOmn)
            dcVar_DataF24 = New DataColumn("Var_DataF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_DataF24.MaxLength = 8
            Columns.Add(dcVar_DataF24)
            dcVar_OraF24 = New DataColumn("Var_OraF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_OraF24.MaxLength = 6
            Columns.Add(dcVar_OraF24)
            ' NoTrasfDaF24 and TrasfDaF24Avvenuto are separate one-character flags. The table does
            ' not prevent both being set.
            dcNoTrasfDaF24 = New DataColumn("NoTrasfDaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNoTrasfDaF24.MaxLength = 1
            Columns.Add(dcNoTrasfDaF24)
            dcTrasfDaF24Avvenuto = New DataColumn("TrasfDaF24Avvenuto", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTrasfDaF24Avvenuto.MaxLength = 1
            Columns.Add(dcTrasfDaF24Avvenuto)
            dcDatVarTraIva = New DataColumn("DatVarTraIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarTraIva.MaxLength = 8
            Columns.Add(dcDatVarTraIva)
            dcOraVarTraIva = New DataColumn("OraVarTraIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarTraIva.MaxLength = 6
            Columns.Add(dcOraVarTraIva)
            dcVar_DataImp = New DataColumn("Var_DataImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_DataImp.MaxLength = 8
            Columns.Add(dcVar_DataImp)
            dcVar_OraImp = New DataColumn("Var_OraImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_OraImp.MaxLength = 6
            Columns.Add(dcVar_OraImp)
            dcVar_DataBil = New DataColumn("Var_DataBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_DataBil.MaxLength = 8
            Columns.Add(dcVar_DataBil)
            dcVar_OraBil = New DataColumn("Var_OraBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_OraBil.MaxLength = 6
            Columns.Add(dcVar_OraBil)
            dcVar_DataContab = New DataColumn("Var_DataContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_DataContab.MaxLength = 8
            Columns.Add(dcVar_DataContab)
            dcVar_OraContab = New DataColumn("Var_OraContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_OraContab.MaxLength = 6
            Columns.Add(dcVar_OraContab)
            dcDatVarPaghe = New DataColumn("DatVarPaghe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarPaghe.MaxLength = 8
            Columns.Add(dcDatVarPaghe)
            dcOraVarPaghe = New DataColumn("OraVarPaghe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarPaghe.MaxLength = 6
            Columns.Add(dcOraVarPaghe)
            dcDatVarTraRH740 = New DataColumn("DatVarTraRH740", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarTraRH740.MaxLength = 8
            Columns.Add(dcDatVarTraRH740)
            dcOraVarTraRH740 = New DataColumn("OraVarTraRH740", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarTraRH740.MaxLength = 6
            Columns.Add(dcOraVarTraRH740)
            ' PeriodoUtDal and PeriodoUtAl each hold at most 6 characters. As text, comparing them
            ' uses character order rather than numeric order.
            dcPeriodoUtDal = New DataColumn("PeriodoUtDal", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPeriodoUtDal.MaxLength = 6
            Columns.Add(dcPeriodoUtDal)
            dcPeriodoUtAl = New DataColumn("PeriodoUtAl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPeriodoUtAl.MaxLength = 6
            Columns.Add(dcPeriodoUtAl)
            ' ConsideraVersato is Int16. AssenzaStudiCompF and AssenzaStudiCompG after it are
            ' one-character text, distinct from NoStudiCompF and NoStudiCompG added later.
            dcConsideraVersato = New DataColumn("ConsideraVersato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcConsideraVersato)
            dcAssenzaStudiCompF = New DataColumn("AssenzaStudiCompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAssenzaStudiCompF.MaxLength = 1
            Columns.Add(dcAssenzaStudiCompF)
            dcAssenzaStudiCompG = New DataColumn("AssenzaStudiCompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAssenzaStudiCompG.MaxLength = 1
            Columns.Add(dcAssenzaStudiCompG)
            ' InvioAltreCom and RicezAltreCom are added here, long after their _IRAP twins. Their
            ' ordinals are not next to each other.
            dcInvioAltreCom = New DataColumn("InvioAltreCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInvioAltreCom.MaxLength = 1
            Columns.Add(dcInvioAltreCom)
            dcRicezAltreCom = New DataColumn("RicezAltreCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicezAltreCom.MaxLength = 1
            Columns.Add(dcRicezAltreCom)
            ' ChkLst_TraImpCalc is Int16, unlike the one-character ChkLst_TraImp Yes, No and UnNec
            ' columns it sits beside.
            dcChkLst_TraImpCalc = New DataColumn("ChkLst_TraImpCalc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcChkLst_TraImpCalc)
            ' CodFisInt accepts at most 16 characters, CognomeInt 60, NomeInt 20 and TitoloInt 8.
            ' The _IRAP set below repeats these limits, and values over them are rejected on
            ' assignment.
            dcCodFisInt = New DataColumn("CodFisInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodFisInt.MaxLength = 16
            Columns.Add(dcCodFisInt)
            dcCognomeInt = New DataColumn("CognomeInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCognomeInt.MaxLength = 60
            Columns.Add(dcCognomeInt)
            dcNomeInt = New DataColumn("NomeInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNomeInt.MaxLength = 20
            Columns.Add(dcNomeInt)
            ' FirmaInt is Int16, while the other columns of this set are text. The same holds for
            ' FirmaInt_IRAP.
            dcFirmaInt = New DataColumn("FirmaInt", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFirmaInt)
            dcTitoloInt = New DataColumn("TitoloInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTitoloInt.MaxLength = 8
            Columns.Add(dcTitoloInt)
            dcCodFisInt_IRAP = New DataColumn("CodFisInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodFisInt_IRAP.MaxLength = 16
            Columns.Add(dcCodFisInt_IRAP)
            dcCognomeInt_IRAP = New DataColumn("CognomeInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCognomeInt_IRAP.MaxLength = 60
            Columns.Add(dcCognomeInt_IRAP)
            dcNomeInt_IRAP = New DataColumn("NomeInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNomeInt_IRAP.MaxLength = 20
            Columns.Add(dcNomeInt_IRAP)
            dcFirmaInt_IRAP = New DataColumn("FirmaInt_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFirmaInt_IRAP)
            dcTitoloInt_IRAP = New DataColumn("TitoloInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTitoloInt_IRAP.MaxLength = 8
            Columns.Add(dcTitoloInt_IRAP)
            ' NumS_StartUp, NumS_ZFU and NumS_ZES are Int16 counters added outside the main NumS
            ' block.
            dcNumS_StartUp = New DataColumn("NumS_StartUp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_StartUp)
            dcNumS_ZFU = New DataColumn("NumS_ZFU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_ZFU)
            dcNumS_ZES = New DataColumn("NumS_ZES", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_ZES)
            dcImpTelem = New DataColumn("ImpTelem", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcImpTelem.MaxLength = 1
            Columns.Add(dcImpTelem)
            dcDichStudiChiusa = New DataColumn("DichStudiChiusa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDichStudiChiusa.MaxLength = 1
            Columns.Add(dcDichStudiChiusa)
            ' The column is named DichStudiAnamalia. Name-based access must use that exact
            ' spelling.
            dcDichStudiAnamalia = New DataColumn("DichStudiAnamalia", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDichStudiAnamalia.MaxLength = 1
            Columns.Add(dcDichStudiAnamalia)
            dcDichStudiStampata = New DataColumn("DichStudiStampata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDichStudiStampata.MaxLength = 1
            Columns.Add(dcDichStudiStampata)
            ' Old_CompTR is added here, far from the other Old_Comp columns. Bridator ordinal is not
            ' next to theirs, so an index-range loop over the Old_Comp block does not reach it.
            ' The same applies to Old_CompDI and Old_CompVO, added further down.
            dcOld_CompTR = New DataColumn("Old_CompTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompTR.MaxLength = 1
            Columns.Add(dcOld_CompTR)
            ' Calcolo_FRedditi and Calcolo_FIrap are Int16, unlike most state flags, which are
            ' one-character text.
            dcCalcolo_FRedditi = New DataColumn("Calcolo_FRedditi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcolo_FRedditi)
            dcCalcolo_FIrap = New DataColumn("Calcolo_FIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcolo_FIrap)
            ' NumOPSezI is added far from NumOP. It does not follow NumOP in ordinal order.
            dcNumOPSezI = New DataColumn("NumOPSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumOPSezI)
            dcStaSoloCol = New DataColumn("StaSoloCol", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStaSoloCol)
            ' DicCompilata and DicCompilata_Irap are separate one-character flags.
            dcDicCompilata = New DataColumn("DicCompilata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicCompilata.MaxLength = 1
            Columns.Add(dcDicCompilata)
            dcDicCompilata_Irap = New DataColumn("DicCompilata_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicCompilata_Irap.MaxLength = 1
            Columns.Add(dcDicCompilata_Irap)
            ' DatPresDichIntRed is a third filing date beside DatPresDich and DatPresDich_IRAP. It
            ' holds the same 8 characters.
            dcDatPresDichIntRed = New DataColumn("DatPresDichIntRed", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresDichIntRed.MaxLength = 8
            Columns.Add(dcDatPresDichIntRed)
            dcStabOrg = New DataColumn("StabOrg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStabOrg.MaxLength = 1
            Columns.Add(dcStabOrg)
            ' NumModSocAgr is Int16, so it is capped at 32,767.
            dcNumModSocAgr = New DataColumn("NumModSocAgr", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumModSocAgr)
            ' These NumIns_ columns are Int64 like the earlier ones, but they are not next to them
            ' by ordinal.
            dcNumIns_RH = New DataColumn("NumIns_RH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RH)
            dcNumIns_RL = New DataColumn("NumIns_RL", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RL)
            dcNumIns_RMSezI = New DataColumn("NumIns_RMSezI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezI)
            dcNumIns_RMSezII = New DataColumn("NumIns_RMSezII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezII)
            dcNumIns_RMSezIII = New DataColumn("NumIns_RMSezIII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezIII)
            dcNumIns_RMSezIV = New DataColumn("NumIns_RMSezIV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezIV)
            dcNumIns_RMSezV = New DataColumn("NumIns_RMSezV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezV)
            dcNumIns_RMSezVI = New DataColumn("NumIns_RMSezVI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezVI)
            dcNumIns_RMSezVII = New DataColumn("NumIns_RMSezVII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezVII)
            ' NumX, NumRighiXSezII and NumRighiXSezIV are Int16 counters added outside the main
            ' Num block.
            dcNumX = New DataColumn("NumX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumX)
            dcNumRighiXSezII = New DataColumn("NumRighiXSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumRighiXSezII)
            dcNumRighiXSezIV = New DataColumn("NumRighiXSezIV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumRighiXSezIV)
            ' Infedele and Infedele_Irap are Int16, not one-character text.
            dcInfedele = New DataColumn("Infedele", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcInfedele)
            dcInfedele_Irap = New DataColumn("Infedele_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcInfedele_Irap)
            ' CollegamentoStudi is a one-character flag.
            dcCollegamentoStudi = New DataColumn("CollegamentoStudi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCollegamentoStudi.MaxLength = 1
            Columns.Add(dcCollegamentoStudi)
            ' NumRighiRACont and NumRighiRBCont are Int16 counters, each capped at 32,767.
            dcNumRighiRACont = New DataColumn("NumRighiRACont", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumRighiRACont)
            dcNumRighiRBCont = New DataColumn("NumRighiRBCont", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumRighiRBCont)
            ' StatoMessaggiRedd and StatoMessaggiIrap are Int16 states. The rest of the
            ' StatoMessaggi columns are added much later.
            dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRedd)
            dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiIrap)
            ' RichDirCam, CompDirCam and Old_DirCam form one triple. The Old_ column drops "Comp"
            ' from bridator name, unlike the Old_Comp group.
            dcRichDirCam = New DataColumn("RichDirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichDirCam.MaxLength = 1
            Columns.Add(dcRichDirCam)
            dcCompDirCam = New DataColumn("CompDirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompDirCam.MaxLength = 1
            Columns.Add(dcCompDirCam)
            dcOld_DirCam = New DataColumn("Old_DirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_DirCam.MaxLength = 1
            Columns.Add(dcOld_DirCam)
            ' Start of the checklist items that have only Yes and No columns. Code written for the
            ' three-column items must not look for an UnNec here.
            dcChkLst_LibriContYes = New DataColumn("ChkLst_LibriContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibriContYes.MaxLength = 1
            Columns.Add(dcChkLst_LibriContYes)
            dcChkLst_LibriContNo = New DataColumn("ChkLst_LibriContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibriContNo.MaxLength = 1
            Columns.Add(dcChkLst_LibriContNo)
            dcChkLst_LibroGiorYes = New DataColumn("ChkLst_LibroGiorYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibroGiorYes.MaxLength = 1
            Columns.Add(dcChkLst_LibroGiorYes)
            dcChkLst_LibroGiorNo = New DataColumn("ChkLst_LibroGiorNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibroGiorNo.MaxLength = 1
            Columns.Add(dcChkLst_LibroGiorNo)
            dcChkLst_RegBeniYes = New DataColumn("ChkLst_RegBeniYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RegBeniYes.MaxLength = 1
            Columns.Add(dcChkLst_RegBeniYes)
            dcChkLst_RegBeniNo = New DataColumn("ChkLst_RegBeniNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RegBeniNo.MaxLength = 1
            Columns.Add(dcChkLst_RegBeniNo)
            dcChkLst_LibroInveYes = New DataColumn("ChkLst_LibroInveYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibroInveYes.MaxLength = 1
            Columns.Add(dcChkLst_LibroInveYes)
            dcChkLst_LibroInveNo = New DataColumn("ChkLst_LibroInveNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibroInveNo.MaxLength = 1
            Columns.Add(dcChkLst_LibroInveNo)
            dcChkLst_ScritContYes = New DataColumn("ChkLst_ScritContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ScritContYes.MaxLength = 1
            Columns.Add(dcChkLst_ScritContYes)
            dcChkLst_ScritContNo = New DataColumn("ChkLst_ScritContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ScritContNo.MaxLength = 1
            Columns.Add(dcChkLst_ScritContNo)
            dcChkLst_RegScrittYes = New DataColumn("ChkLst_RegScrittYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RegScrittYes.MaxLength = 1
            Columns.Add(dcChkLst_RegScrittYes)
            dcChkLst_RegScrittNo = New DataColumn("ChkLst_RegScrittNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RegScrittNo.MaxLength = 1
            Columns.Add(dcChkLst_RegScrittNo)
            dcChkLst_DepBilYes = New DataColumn("ChkLst_DepBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DepBilYes.MaxLength = 1
            Columns.Add(dcChkLst_DepBilYes)
            dcChkLst_DepBilNo = New DataColumn("ChkLst_DepBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DepBilNo.MaxLength = 1
            Columns.Add(dcChkLst_DepBilNo)
            dcChkLst_UtileRFYes = New DataColumn("ChkLst_UtileRFYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_UtileRFYes.MaxLength = 1
            Columns.Add(dcChkLst_UtileRFYes)
            dcChkLst_UtileRFNo = New DataColumn("ChkLst_UtileRFNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_UtileRFNo.MaxLength = 1
            Columns.Add(dcChkLst_UtileRFNo)
            dcChkLst_RettFiscFYes = New DataColumn("ChkLst_RettFiscFYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RettFiscFYes.MaxLength = 1
            Columns.Add(dcChkLst_RettFiscFYes)
            dcChkLst_RettFiscFNo = New DataColumn("ChkLst_RettFiscFNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RettFiscFNo.MaxLength = 1
            Columns.Add(dcChkLst_RettFiscFNo)
            dcChkLst_RettFiscGYes = New DataColumn("ChkLst_RettFiscGYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RettFiscGYes.MaxLength = 1
            Columns.Add(dcChkLst_RettFiscGYes)
            dcChkLst_RettFiscGNo = New DataColumn("ChkLst_RettFiscGNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RettFiscGNo.MaxLength = 1
            Columns.Add(dcChkLst_RettFiscGNo)
            dcChkLst_CredEmergYes = New DataColumn("ChkLst_CredEmergYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CredEmergYes.MaxLength = 1
            Columns.Add(dcChkLst_CredEmergYes)
            dcChkLst_CredEmergNo = New DataColumn("ChkLst_CredEmergNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CredEmergNo.MaxLength = 1
            Columns.Add(dcChkLst_CredEmergNo)
            dcChkLst_CompAnnoYes = New DataColumn("ChkLst_CompAnnoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompAnnoYes.MaxLength = 1
            Columns.Add(dcChkLst_CompAnnoYes)
            dcChkLst_CompAnnoNo = New DataColumn("ChkLst_CompAnnoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompAnnoNo.MaxLength = 1
            Columns.Add(dcChkLst_CompAnnoNo)
            dcChkLst_ConF24SalYes = New DataColumn("ChkLst_ConF24SalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConF24SalYes.MaxLength = 1
            Columns.Add(dcChkLst_ConF24SalYes)
            dcChkLst_ConF24SalNo = New DataColumn("ChkLst_ConF24SalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConF24SalNo.MaxLength = 1
            Columns.Add(dcChkLst_ConF24SalNo)
            dcChkLst_ConF24AccYes = New DataColumn("ChkLst_ConF24AccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConF24AccYes.MaxLength = 1
            Columns.Add(dcChkLst_ConF24AccYes)
            dcChkLst_ConF24AccNo = New DataColumn("ChkLst_ConF24AccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConF24AccNo.MaxLength = 1
            Columns.Add(dcChkLst_ConF24AccNo)
            dcChkLst_RitenSubYes = New DataColumn("ChkLst_RitenSubYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RitenSubYes.MaxLength = 1
            Columns.Add(dcChkLst_RitenSubYes)
            dcChkLst_RitenSubNo = New DataColumn("ChkLst_RitenSubNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RitenSubNo.MaxLength = 1
            Columns.Add(dcChkLst_RitenSubNo)
            dcChkLst_CreImpIndYes = New DataColumn("ChkLst_CreImpIndYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CreImpIndYes.MaxLength = 1
            Columns.Add(dcChkLst_CreImpIndYes)
            dcChkLst_CreImpIndNo = New DataColumn("ChkLst_CreImpIndNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CreImpIndNo.MaxLength = 1
            Columns.Add(dcChkLst_CreImpIndNo)
            dcChkLst_PerdPregYes = New DataColumn("ChkLst_PerdPregYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PerdPregYes.MaxLength = 1
            Columns.Add(dcChkLst_PerdPregYes)
            dcChkLst_PerdPregNo = New DataColumn("ChkLst_PerdPregNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PerdPregNo.MaxLength = 1
            Columns.Add(dcChkLst_PerdPregNo)
            dcChkLst_UtiPerPreYes = New DataColumn("ChkLst_UtiPerPreYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_UtiPerPreYes.MaxLength = 1
            Columns.Add(dcChkLst_UtiPerPreYes)
            dcChkLst_UtiPerPreNo = New DataColumn("ChkLst_UtiPerPreNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_UtiPerPreNo.MaxLength = 1
            Columns.Add(dcChkLst_UtiPerPreNo)
            dcChkLst_ContrPosYes = New DataColumn("ChkLst_ContrPosYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ContrPosYes.MaxLength = 1
            Columns.Add(dcChkLst_ContrPosYes)
            dcChkLst_ContrPosNo = New DataColumn("ChkLst_ContrPosNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ContrPosNo.MaxLength = 1
            Columns.Add(dcChkLst_ContrPosNo)
            dcChkLst_VistoConYes = New DataColumn("ChkLst_VistoConYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_VistoConYes.MaxLength = 1
            Columns.Add(dcChkLst_VistoConYes)
            dcChkLst_VistoConNo = New DataColumn("ChkLst_VistoConNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_VistoConNo.MaxLength = 1
            Columns.Add(dcChkLst_VistoConNo)
            ' DatChkLst_Redd holds at most 8 characters and stands apart from the ChkLst_ answer
            ' columns before it.
            dcDatChkLst_Redd = New DataColumn("DatChkLst_Redd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatChkLst_Redd.MaxLength = 8
            Columns.Add(dcDatChkLst_Redd)
            ' The ChkLstI_ set is not a full copy of the ChkLst_ set above. It adds BilIrap,
            ' DedIrap and RettFiscI, and has no RettFiscF, RettFiscG, RitenSub, CreImpInd,
            ' PerdPreg or UtiPerPre columns.
            dcChkLstI_LibriContYes = New DataColumn("ChkLstI_LibriContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibriContYes.MaxLength = 1
            Columns.Add(dcChkLstI_LibriContYes)
            dcChkLstI_LibriContNo = New DataColumn("ChkLstI_LibriContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibriContNo.MaxLength = 1
            Columns.Add(dcChkLstI_LibriContNo)
            dcChkLstI_LibroGiorYes = New DataColumn("ChkLstI_LibroGiorYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibroGiorYes.MaxLength = 1
            Columns.Add(dcChkLstI_LibroGiorYes)
            dcChkLstI_LibroGiorNo = New DataColumn("ChkLstI_LibroGiorNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibroGiorNo.MaxLength = 1
            Columns.Add(dcChkLstI_LibroGiorNo)
            dcChkLstI_RegBeniYes = New DataColumn("ChkLstI_RegBeniYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RegBeniYes.MaxLength = 1
            Columns.Add(dcChkLstI_RegBeniYes)
            dcChkLstI_RegBeniNo = New DataColumn("ChkLstI_RegBeniNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RegBeniNo.MaxLength = 1
            Columns.Add(dcChkLstI_RegBeniNo)
            dcChkLstI_LibroInveYes = New DataColumn("ChkLstI_LibroInveYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibroInveYes.MaxLength = 1
            Columns.Add(dcChkLstI_LibroInveYes)
            dcChkLstI_LibroInveNo = New DataColumn("ChkLstI_LibroInveNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibroInveNo.MaxLength = 1
            Columns.Add(dcChkLstI_LibroInveNo)
            dcChkLstI_ScritContYes = New DataColumn("ChkLstI_ScritContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ScritContYes.MaxLength = 1
            Columns.Add(dcChkLstI_ScritContYes)
            dcChkLstI_ScritContNo = New DataColumn("ChkLstI_ScritContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ScritContNo.MaxLength = 1
            Columns.Add(dcChkLstI_ScritContNo)
            dcChkLstI_RegScrittYes = New DataColumn("ChkLstI_RegScrittYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RegScrittYes.MaxLength = 1
            Columns.Add(dcChkLstI_RegScrittYes)
            dcChkLstI_RegScrittNo = New DataColumn("ChkLstI_RegScrittNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RegScrittNo.MaxLength = 1
            Columns.Add(dcChkLstI_RegScrittNo)
            dcChkLstI_DepBilYes = New DataColumn("ChkLstI_DepBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_DepBilYes.MaxLength = 1
            Columns.Add(dcChkLstI_DepBilYes)
            dcChkLstI_DepBilNo = New DataColumn("ChkLstI_DepBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_DepBilNo.MaxLength = 1
            Columns.Add(dcChkLstI_DepBilNo)
            dcChkLstI_BilIrapYes = New DataColumn("ChkLstI_BilIrapYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_BilIrapYes.MaxLength = 1
            Columns.Add(dcChkLstI_BilIrapYes)
            dcChkLstI_BilIrapNo = New DataColumn("ChkLstI_BilIrapNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_BilIrapNo.MaxLength = 1
            Columns.Add(dcChkLstI_BilIrapNo)
            dcChkLstI_DedIrapYes = New DataColumn("ChkLstI_DedIrapYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_DedIrapYes.MaxLength = 1
            Columns.Add(dcChkLstI_DedIrapYes)
            dcChkLstI_DedIrapNo = New DataColumn("ChkLstI_DedIrapNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_DedIrapNo.MaxLength = 1
            Columns.Add(dcChkLstI_DedIrapNo)
            dcChkLstI_RettFiscIYes = New DataColumn("ChkLstI_RettFiscIYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RettFiscIYes.MaxLength = 1
            Columns.Add(dcChkLstI_RettFiscIYes)
            dcChkLstI_RettFiscINo = New DataColumn("ChkLstI_RettFiscINo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RettFiscINo.MaxLength = 1
            Columns.Add(dcChkLstI_RettFiscINo)
            dcChkLstI_CredEmergYes = New DataColumn("ChkLstI_CredEmergYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_CredEmergYes.MaxLength = 1
            Columns.Add(dcChkLstI_CredEmergYes)
            dcChkLstI_CredEmergNo = New DataColumn("ChkLstI_CredEmergNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_CredEmergNo.MaxLength = 1
            Columns.Add(dcChkLstI_CredEmergNo)
            dcChkLstI_CompAnnoYes = New DataColumn("ChkLstI_CompAnnoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_CompAnnoYes.MaxLength = 1
            Columns.Add(dcChkLstI_CompAnnoYes)
            dcChkLstI_CompAnnoNo = New DataColumn("ChkLstI_CompAnnoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_CompAnnoNo.MaxLength = 1
            Columns.Add(dcChkLstI_CompAnnoNo)
            dcChkLstI_ConF24SalYes = New DataColumn("ChkLstI_ConF24SalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ConF24SalYes.MaxLength = 1
            Columns.Add(dcChkLstI_ConF24SalYes)
            dcChkLstI_ConF24SalNo = New DataColumn("ChkLstI_ConF24SalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ConF24SalNo.MaxLength = 1
            Columns.Add(dcChkLstI_ConF24SalNo)
            dcChkLstI_ConF24AccYes = New DataColumn("ChkLstI_ConF24AccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ConF24AccYes.MaxLength = 1
            Columns.Add(dcChkLstI_ConF24AccYes)
            dcChkLstI_ConF24AccNo = New DataColumn("ChkLstI_ConF24AccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ConF24AccNo.MaxLength = 1
            Columns.Add(dcChkLstI_ConF24AccNo)
            dcChkLstI_ContrPosYes = New DataColumn("ChkLstI_ContrPosYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ContrPosYes.MaxLength = 1
            Columns.Add(dcChkLstI_ContrPosYes)
            dcChkLstI_ContrPosNo = New DataColumn("ChkLstI_ContrPosNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ContrPosNo.MaxLength = 1
            Columns.Add(dcChkLstI_ContrPosNo)
            dcChkLstI_VistoConYes = New DataColumn("ChkLstI_VistoConYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_VistoConYes.MaxLength = 1
            Columns.Add(dcChkLstI_VistoConYes)
            dcChkLstI_VistoConNo = New DataColumn("ChkLstI_VistoConNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_VistoConNo.MaxLength = 1
            Columns.Add(dcChkLstI_VistoConNo)
            ' DatChkLst_Irap holds up to 8 characters, with the same text-sorting rules as
            ' DatChkLst_Redd.
            dcDatChkLst_Irap = New DataColumn("DatChkLst_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatChkLst_Irap.MaxLength = 8
            Columns.Add(dcDatChkLst_Irap)
            ' NoStudiCompG is added before NoStudiCompF. They are separate from AssenzaStudiCompF
            ' and AssenzaStudiCompG.
            dcNoStudiCompG = New DataColumn("NoStudiCompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNoStudiCompG.MaxLength = 1
            Columns.Add(dcNoStudiCompG)
            dcNoStudiCompF = New DataColumn("NoStudiCompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNoStudiCompF.MaxLength = 1
            Columns.Add(dcNoStudiCompF)
            dcOld_CompDI = New DataColumn("Old_CompDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompDI.MaxLength = 1
            Columns.Add(dcOld_CompDI)
            dcOld_CompVO = New DataColumn("Old_CompVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompVO.MaxLength = 1
            Columns.Add(dcOld_CompVO)
            ' ProspVerifica, LasRiep and FromPCH4 are one-character flags.
            dcProspVerifica = New DataColumn("ProspVerifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProspVerifica.MaxLength = 1
            Columns.Add(dcProspVerifica)
            dcLasRiep = New DataColumn("LasRiep", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasRiep.MaxLength = 1
            Columns.Add(dcLasRiep)
            dcFromPCH4 = New DataColumn("FromPCH4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFromPCH4.MaxLength = 1
            Columns.Add(dcFromPCH4)
            ' PresTardiva and PresTardiva_Irap are Int16.
            dcPresTardiva = New DataColumn("PresTardiva", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcPresTardiva)
            dcPresTardiva_Irap = New DataColumn("PresTardiva_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcPresTardiva_Irap)
            ' DatVarRXdaF24 and OraVarRXdaF24 are a date and time pair with no operator column.
            dcDatVarRXdaF24 = New DataColumn("DatVarRXdaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarRXdaF24.MaxLength = 8
            Columns.Add(dcDatVarRXdaF24)
            dcOraVarRXdaF24 = New DataColumn("OraVarRXdaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarRXdaF24.MaxLength = 6
            Columns.Add(dcOraVarRXdaF24)
            dcNumS_RighiS45 = New DataColumn("NumS_RighiS45", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS45)
            ' FlagEsoneroVistoConf is Int16, separate from the one-character EsoneroVistoConf
            ' column added much earlier.
            dcFlagEsoneroVistoConf = New DataColumn("FlagEsoneroVistoConf", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFlagEsoneroVistoConf)
            ' Start of the StatoMessaggi block, one Int16 per suffix. Like the counters, each
            ' starts as DBNull, so a state check must handle DBNull before comparing numbers.
            dcStatoMessaggiIMP = New DataColumn("StatoMessaggiIMP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiIMP)
            dcStatoMessaggiANA = New DataColumn("StatoMessaggiANA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiANA)
            dcStatoMessaggiAC = New DataColumn("StatoMessaggiAC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiAC)
            dcStatoMessaggiSOCNOOP = New DataColumn("StatoMessaggiSOCNOOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiSOCNOOP)
            dcStatoMessaggiRN = New DataColumn("StatoMessaggiRN", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRN)
            dcStatoMessaggiRE = New DataColumn("StatoMessaggiRE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRE)
            dcStatoMessaggiRF = New DataColumn("StatoMessaggiRF", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRF)
            dcStatoMessaggiRG = New DataColumn("StatoMessaggiRG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRG)
            dcStatoMessaggiRJ = New DataColumn("StatoMessaggiRJ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRJ)
            dcStatoMessaggiRU = New DataColumn("StatoMessaggiRU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRU)
            dcStatoMessaggiRQ = New DataColumn("StatoMessaggiRQ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRQ)
            dcStatoMessaggiRA = New DataColumn("StatoMessaggiRA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRA)
            dcStatoMessaggiRB = New DataColumn("StatoMessaggiRB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRB)
            dcStatoMessaggiRD = New DataColumn("StatoMessaggiRD", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRD)
            dcStatoMessaggiRT = New DataColumn("StatoMessaggiRT", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRT)
            dcStatoMessaggiFC = New DataColumn("StatoMessaggiFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiFC)
            dcStatoMessaggiDI = New DataColumn("StatoMessaggiDI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiDI)
            dcStatoMessaggiEC = New DataColumn("StatoMessaggiEC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiEC)
            dcStatoMessaggiRX = New DataColumn("StatoMessaggiRX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRX)
            dcStatoMessaggiACC = New DataColumn("StatoMessaggiACC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiACC)
            dcStatoMessaggiDIRCAM = New DataColumn("StatoMessaggiDIRCAM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiDIRCAM)
            dcStatoMessaggiRH = New DataColumn("StatoMessaggiRH", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRH)
            dcStatoMessaggiIP = New DataColumn("StatoMessaggiIP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiIP)
            dcStatoMessaggiRP = New DataColumn("StatoMessaggiRP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRP)
            dcStatoMessaggiRV = New DataColumn("StatoMessaggiRV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRV)
            ' StatoMessaggiRV2 has no underscore, while RichV_2, CompV_2 and Old_CompV_2 do. The
            ' name has to be written as it is.
            dcStatoMessaggiRV2 = New DataColumn("StatoMessaggiRV2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRV2)
            dcStatoMessaggiTR = New DataColumn("StatoMessaggiTR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiTR)
            dcStatoMessaggiRL = New DataColumn("StatoMessaggiRL", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRL)
            dcStatoMessaggiRM = New DataColumn("StatoMessaggiRM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRM)
            dcStatoMessaggiRW = New DataColumn("StatoMessaggiRW", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRW)
            dcStatoMessaggiROII = New DataColumn("StatoMessaggiROII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiROII)
            dcStatoMessaggiRS = New DataColumn("StatoMessaggiRS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRS)
            dcStatoMessaggiOP = New DataColumn("StatoMessaggiOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiOP)
            ' The plain-return exemption columns are named EsoneroVistoConf and
            ' FlagEsoneroVistoConf, while this pair uses EsoneroVC_IRAP and FlagEsoneroVC_IRAP.
            ' Appending "_IRAP" to a plain column name does not always produce an existing column.
            dcFlagEsoneroVC_IRAP = New DataColumn("FlagEsoneroVC_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFlagEsoneroVC_IRAP)
            ' EsoneroVC_IRAP is one-character text, while FlagEsoneroVC_IRAP just above is Int16.
            ' They are distinct columns of different types, and nothing in the table keeps them
            ' consistent with each other.
            dcEsoneroVC_IRAP = New DataColumn("EsoneroVC_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEsoneroVC_IRAP.MaxLength = 1
            Columns.Add(dcEsoneroVC_IRAP)
            ' DatVarImpCaFi and OraVarImpCaFi stamp the ImpCaFi checklist item that follows.
            ' ImpCasFiscEseguito is a separate flag with a longer name.
            dcDatVarImpCaFi = New DataColumn("DatVarImpCaFi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarImpCaFi.MaxLength = 8
            Columns.Add(dcDatVarImpCaFi)
            dcOraVarImpCaFi = New DataColumn("OraVarImpCaFi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarImpCaFi.MaxLength = 6
            Columns.Add(dcOraVarImpCaFi)
            dcChkLst_ImpCaFiYes = New DataColumn("ChkLst_ImpCaFiYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpCaFiYes.MaxLength = 1
            Columns.Add(dcChkLst_ImpCaFiYes)
            dcChkLst_ImpCaFiNo = New DataColumn("ChkLst_ImpCaFiNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpCaFiNo.MaxLength = 1
            Columns.Add(dcChkLst_ImpCaFiNo)
            dcChkLst_ImpCaFiUnNec = New DataColumn("ChkLst_ImpCaFiUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpCaFiUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ImpCaFiUnNec)
            dcImpCasFiscEseguito = New DataColumn("ImpCasFiscEseguito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcImpCasFiscEseguito.MaxLength = 1
            Columns.Add(dcImpCasFiscEseguito)
            ' CompIntCorr, RichIntCorr and StatoMessaggiINTCORR are one-character, one-character
            ' and Int16.
            dcCompIntCorr = New DataColumn("CompIntCorr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIntCorr.MaxLength = 1
            Columns.Add(dcCompIntCorr)
            dcRichIntCorr = New DataColumn("RichIntCorr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichIntCorr.MaxLength = 1
            Columns.Add(dcRichIntCorr)
            dcStatoMessaggiINTCORR = New DataColumn("StatoMessaggiINTCORR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiINTCORR)
            ' DatVarAccRidPrev and OraVarAccRidPrev are a date and time pair with no operator
            ' column.
            dcDatVarAccRidPrev = New DataColumn("DatVarAccRidPrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarAccRidPrev.MaxLength = 8
            Columns.Add(dcDatVarAccRidPrev)
            dcOraVarAccRidPrev = New DataColumn("OraVarAccRidPrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarAccRidPrev.MaxLength = 6
            Columns.Add(dcOraVarAccRidPrev)
            ' NumS_RighiS490 and NumS_PatentBox are Int16 counters.
            dcNumS_RighiS490 = New DataColumn("NumS_RighiS490", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS490)
            dcNumS_PatentBox = New DataColumn("NumS_PatentBox", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_PatentBox)
            ' PresVistoSuperBonus is a one-character flag.
            dcPresVistoSuperBonus = New DataColumn("PresVistoSuperBonus", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPresVistoSuperBonus.MaxLength = 1
            Columns.Add(dcPresVistoSuperBonus)
            ' DataAcc and DataAcc_IRAP each hold 8 characters of text, sorted by characters rather
            ' than by date value.
            dcDataAcc = New DataColumn("DataAcc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataAcc.MaxLength = 8
            Columns.Add(dcDataAcc)
            dcDataAcc_IRAP = New DataColumn("DataAcc_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataAcc_IRAP.MaxLength = 8
            Columns.Add(dcDataAcc_IRAP)
            ' DatVarImpPDS and OraVarImpPDS stamp the ImpPDS checklist item that follows.
            ' ImpPDSEseguito is a separate flag.
            dcDatVarImpPDS = New DataColumn("DatVarImpPDS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarImpPDS.MaxLength = 8
            Columns.Add(dcDatVarImpPDS)
            dcOraVarImpPDS = New DataColumn("OraVarImpPDS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarImpPDS.MaxLength = 6
            Columns.Add(dcOraVarImpPDS)
            dcChkLst_ImpPDSYes = New DataColumn("ChkLst_ImpPDSYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpPDSYes.MaxLength = 1
            Columns.Add(dcChkLst_ImpPDSYes)
            dcChkLst_ImpPDSNo = New DataColumn("ChkLst_ImpPDSNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpPDSNo.MaxLength = 1
            Columns.Add(dcChkLst_ImpPDSNo)
            dcChkLst_ImpPDSUnNec = New DataColumn("ChkLst_ImpPDSUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpPDSUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ImpPDSUnNec)
            dcImpPDSEseguito = New DataColumn("ImpPDSEseguito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcImpPDSEseguito.MaxLength = 1
            Columns.Add(dcImpPDSEseguito)
            ' NumS_RighiS45c15 is distinct from NumS_RighiS45, added earlier. Both are Int16.
            dcNumS_RighiS45c15 = New DataColumn("NumS_RighiS45c15", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS45c15)
            ' StatoArchModRedd, StatoArchImpRedd and StatoArchProsp are Int16 states. The stamp
            ' triple after them uses the usual 8, 6 and 10 limits.
            dcStatoArchModRedd = New DataColumn("StatoArchModRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoArchModRedd)
            dcStatoArchImpRedd = New DataColumn("StatoArchImpRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoArchImpRedd)
            dcStatoArchProsp = New DataColumn("StatoArchProsp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoArchProsp)
            dcDatVarArch = New DataColumn("DatVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarArch.MaxLength = 8
            Columns.Add(dcDatVarArch)
            dcOraVarArch = New DataColumn("OraVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarArch.MaxLength = 6
            Columns.Add(dcOraVarArch)
            dcSiglaOpArch = New DataColumn("SiglaOpArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOpArch.MaxLength = 10
            Columns.Add(dcSiglaOpArch)
            ' Pubblica and Notifica are the last one-character flags before the system columns
            ' that form the key and the identity.
            dcPubblica = New DataColumn("Pubblica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPubblica.MaxLength = 1
            Columns.Add(dcPubblica)
            dcNotifica = New DataColumn("Notifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNotifica.MaxLength = 1
            Columns.Add(dcNotifica)
            ' Sys_NumArc is the third part of the unique key and holds at most 3 characters.
            ' Unlike ChiavePadre and ChiaveCustom, it carries no "PK" extended property. Code that
            ' finds key columns by that marker therefore finds only two of the three, while the
            ' PrimaryKey set by the constraint still has all three.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)
            ' Sys_Identity is numbered by the DataTable itself, counting per table instance;
            ' nothing is fetched from a store. A value supplied explicitly, for example while
            ' loading, is kept as given instead of being generated. Int32 caps it at
            ' 2,147,483,647.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' AllowDBNull False means code must never clear Sys_Identity back to DBNull on an
            ' existing row. The auto-increment only fills it for new rows.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            ' With seed 1 and step 1, three rows added to an empty table receive 1, 2 and 3. If
            ' the row holding 3 is then removed, the next new row still receives 4, because the
            ' counter only moves forward and never reuses values.
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)
            ' Sys_NumDic refuses DBNull but has no DefaultValue and no auto-increment. NewRow
            ' therefore leaves it DBNull, and every caller must set it before Rows.Add or the add
            ' throws NoNullAllowedException. It is Int32, so it is not covered by any MaxLength
            ' rule.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)

            ' Declares the record's three-part unique key. The final True also makes ChiavePadre,
            ' ChiaveCustom and Sys_NumArc the table's PrimaryKey, in that order. It must run after
            ' all three columns are in Columns, because a constraint can only name columns that
            ' already belong to this table. Joining the primary key sets AllowDBNull to False on
            ' all three, so a row with any key part left as DBNull is rejected on Rows.Add. While
            ' constraints are enforced, adding or loading a second row with the same three values
            ' throws ConstraintException. Rows.Find must receive the three values in this same
            ' order: ChiavePadre first, then ChiaveCustom, then Sys_NumArc. Unless CaseSensitive
            ' is turned on for the table or bridator DataSet, keys that differ only in letter case
            ' count as duplicates. The name Uqc750_088 must stay unique among this table's
            ' constraints, or Constraints.Add throws DuplicateNameException.
            Constraints.Add(New UniqueConstraint("Uqc750_088", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

        End Sub

    End Class
End Class
