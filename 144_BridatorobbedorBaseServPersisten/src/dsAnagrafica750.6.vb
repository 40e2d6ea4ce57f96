Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable


#Region " InitClass "
        '''<summary>
        '''Inizializzazione della classe
        '''</summary>
        Private Sub InitClass()


            'dcFLAG
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Builds the whole schema in one pass: each column is created, limited and added in
            ' turn, and the key constraint comes last. Run it once per table instance. A second
            ' call would add columns whose names already exist, which Columns.Add rejects with
            ' DuplicateNameException. The order of the Columns.Add calls sets each column's
            ' ordinal, so any code reading rows by position depends on it. Adding new columns at
            ' the end keeps existing ordinals stable. FLAG itself holds a single character.
            Me.dcFLAG.MaxLength = 1
            ' Every column in this method is built with no expression, so bridator values are stored
            ' rather than computed. Each uses MappingType.Element, so WriteXml writes it as a
            ' child element of the row.
            Columns.Add(Me.dcFLAG)
            'dcDatVar
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVar is 6 characters wide and OraVar 4. The other date and time pairs further down
            ' use 8 and 6. A value that fits one of those pairs is rejected here unless it is
            ' first shortened.
            Me.dcDatVar.MaxLength = 6
            Columns.Add(Me.dcDatVar)
            'dcOraVar
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' OraVar, at 4 characters, is the only time column narrower than 6 in this table.
            Me.dcOraVar.MaxLength = 4
            Columns.Add(Me.dcOraVar)
            'dcFlagEdit
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is checked when a value is set on a row. A longer string throws
            ' ArgumentException instead of being cut. An empty string and DBNull both pass this
            ' check.
            Me.dcFlagEdit.MaxLength = 1
            Columns.Add(Me.dcFlagEdit)
            'dcChiavePadre
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ChiavePadre holds at most 4 characters. As part of the table key it cannot stay
            ' DBNull once the constraint at the end of this method is in place.
            Me.dcChiavePadre.MaxLength = 4
            ' The "PK" entry is only stored in the column's ExtendedProperties, and ADO.NET never
            ' acts on it. Uniqueness and the ban on nulls come from the constraint added at the
            ' end of this method. Adding the same key to ExtendedProperties twice throws, so this
            ' runs once per column.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(Me.dcChiavePadre)
            'dcChiaveCustom
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ChiaveCustom holds at most 3 characters. A longer code is rejected by MaxLength
            ' before any key check runs.
            Me.dcChiaveCustom.MaxLength = 3
            ' Key comparison follows the table's CaseSensitive setting, which is False by default.
            ' Two ChiaveCustom values that differ only in letter case therefore clash as duplicate
            ' keys when the other two key columns match. An empty string is a real value here and
            ' is accepted, but DBNull is not.
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(Me.dcChiaveCustom)
            'dcPronSta
            Me.dcPronSta = New DataColumn("PronSta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' PronSta holds a single character. No list of allowed values is set here, so any one
            ' character is accepted.
            Me.dcPronSta.MaxLength = 1
            Columns.Add(Me.dcPronSta)
            'dcForzatura
            Me.dcForzatura = New DataColumn("Forzatura", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' A new row starts with DBNull in this column, not zero. A direct cast of the cell to
            ' Short throws until a value has been set. The same holds for every numeric column
            ' here except Sys_Identity.
            Columns.Add(Me.dcForzatura)
            'dcCompIva
            Me.dcCompIva = New DataColumn("CompIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompIva, CompVO and CompRedd are single characters added apart from the main Comp
            ' group further down.
            Me.dcCompIva.MaxLength = 1
            Columns.Add(Me.dcCompIva)
            'dcCompVO
            Me.dcCompVO = New DataColumn("CompVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompVO.MaxLength = 1
            Columns.Add(Me.dcCompVO)
            'dcCompRedd
            Me.dcCompRedd = New DataColumn("CompRedd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompRedd.MaxLength = 1
            Columns.Add(Me.dcCompRedd)
            'dcCalcISA
            Me.dcCalcISA = New DataColumn("CalcISA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcCalcISA)
            'dcISA
            Me.dcISA = New DataColumn("ISA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcISA.MaxLength = 1
            Columns.Add(Me.dcISA)
            'dcRettPrimaPres
            Me.dcRettPrimaPres = New DataColumn("RettPrimaPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RettPrimaPres pairs with RettPrimaPresIRAP, and DatPresDich with DatPresDich_IRAP.
            ' Each twin has the same width as bridator partner.
            Me.dcRettPrimaPres.MaxLength = 1
            Columns.Add(Me.dcRettPrimaPres)
            'dcDatPresDich
            Me.dcDatPresDich = New DataColumn("DatPresDich", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatPresDich holds at most 8 characters, the width shared by most date columns in
            ' this table.
            Me.dcDatPresDich.MaxLength = 8
            Columns.Add(Me.dcDatPresDich)
            'dcRettPrimaPresIRAP
            Me.dcRettPrimaPresIRAP = New DataColumn("RettPrimaPresIRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRettPrimaPresIRAP.MaxLength = 1
            Columns.Add(Me.dcRettPrimaPresIRAP)
            'dcDatPresDich_IRAP
            Me.dcDatPresDich_IRAP = New DataColumn("DatPresDich_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatPresDich_IRAP.MaxLength = 8
            Columns.Add(Me.dcDatPresDich_IRAP)
            'dcBarISARH
            Me.dcBarISARH = New DataColumn("BarISARH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' BarISARH holds a single character.
            Me.dcBarISARH.MaxLength = 1
            Columns.Add(Me.dcBarISARH)
            'dcIntErroriCont
            Me.dcIntErroriCont = New DataColumn("IntErroriCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' IntErroriCont and IntErroriContIRAP are two independent single-character flags.
            ' Setting one does not touch the other.
            Me.dcIntErroriCont.MaxLength = 1
            Columns.Add(Me.dcIntErroriCont)
            'dcIntErroriContIRAP
            Me.dcIntErroriContIRAP = New DataColumn("IntErroriContIRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIntErroriContIRAP.MaxLength = 1
            Columns.Add(Me.dcIntErroriContIRAP)
            'dcRichAC
            Me.dcRichAC = New DataColumn("RichAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Rich columns start here with AC, FC and OP, then run through letter codes to
            ' SocNoOp. Each is one character.
            Me.dcRichAC.MaxLength = 1
            Columns.Add(Me.dcRichAC)
            'dcRichFC
            Me.dcRichFC = New DataColumn("RichFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichFC.MaxLength = 1
            Columns.Add(Me.dcRichFC)
            'dcRichOP
            Me.dcRichOP = New DataColumn("RichOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichOP.MaxLength = 1
            Columns.Add(Me.dcRichOP)
            'dcRichA
            Me.dcRichA = New DataColumn("RichA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The letter codes differ between families. Rich has no K, while Old_Comp and Las do.
            ' Code that loops over letter codes cannot assume every family has every letter.
            Me.dcRichA.MaxLength = 1
            Columns.Add(Me.dcRichA)
            'dcRichB
            Me.dcRichB = New DataColumn("RichB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichB.MaxLength = 1
            Columns.Add(Me.dcRichB)
            'dcRichD
            Me.dcRichD = New DataColumn("RichD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichD.MaxLength = 1
            Columns.Add(Me.dcRichD)
            'dcRichE
            Me.dcRichE = New DataColumn("RichE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichE.MaxLength = 1
            Columns.Add(Me.dcRichE)
            'dcRichF
            Me.dcRichF = New DataColumn("RichF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichF.MaxLength = 1
            Columns.Add(Me.dcRichF)
            'dcRichG
            Me.dcRichG = New DataColumn("RichG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichG.MaxLength = 1
            Columns.Add(Me.dcRichG)
            'dcRichTR
            Me.dcRichTR = New DataColumn("RichTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichTR.MaxLength = 1
            Columns.Add(Me.dcRichTR)
            'dcRichH
            Me.dcRichH = New DataColumn("RichH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichH.MaxLength = 1
            Columns.Add(Me.dcRichH)
            'dcRichIrap
            Me.dcRichIrap = New DataColumn("RichIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RichIrap sits between RichH and RichJ. CompIrap and Old_CompIrap take the same place
            ' in their own groups.
            Me.dcRichIrap.MaxLength = 1
            Columns.Add(Me.dcRichIrap)
            'dcRichJ
            Me.dcRichJ = New DataColumn("RichJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichJ.MaxLength = 1
            Columns.Add(Me.dcRichJ)
            'dcRichO_I
            Me.dcRichO_I = New DataColumn("RichO_I", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Rich splits O into O_I, O_II, O_II_2 and O_II_3. Old_Comp, Las and the Comp_F group
            ' each have a single O column instead, so there is no one-to-one match between these
            ' groups.
            Me.dcRichO_I.MaxLength = 1
            Columns.Add(Me.dcRichO_I)
            'dcRichO_II
            Me.dcRichO_II = New DataColumn("RichO_II", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichO_II.MaxLength = 1
            Columns.Add(Me.dcRichO_II)
            'dcRichO_II_2
            Me.dcRichO_II_2 = New DataColumn("RichO_II_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichO_II_2.MaxLength = 1
            Columns.Add(Me.dcRichO_II_2)
            'dcRichO_II_3
            Me.dcRichO_II_3 = New DataColumn("RichO_II_3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichO_II_3.MaxLength = 1
            Columns.Add(Me.dcRichO_II_3)
            'dcRichL
            Me.dcRichL = New DataColumn("RichL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichL.MaxLength = 1
            Columns.Add(Me.dcRichL)
            'dcRichM
            Me.dcRichM = New DataColumn("RichM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichM.MaxLength = 1
            Columns.Add(Me.dcRichM)
            'dcRichN
            Me.dcRichN = New DataColumn("RichN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichN.MaxLength = 1
            Columns.Add(Me.dcRichN)
            'dcRichS
            Me.dcRichS = New DataColumn("RichS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichS.MaxLength = 1
            Columns.Add(Me.dcRichS)
            'dcRichP
            Me.dcRichP = New DataColumn("RichP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichP.MaxLength = 1
            Columns.Add(Me.dcRichP)
            'dcRichQ
            Me.dcRichQ = New DataColumn("RichQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichQ.MaxLength = 1
            Columns.Add(Me.dcRichQ)
            'dcRichT
            Me.dcRichT = New DataColumn("RichT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichT.MaxLength = 1
            Columns.Add(Me.dcRichT)
            'dcRichU
            Me.dcRichU = New DataColumn("RichU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichU.MaxLength = 1
            Columns.Add(Me.dcRichU)
            'dcRichV
            Me.dcRichV = New DataColumn("RichV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichV.MaxLength = 1
            Columns.Add(Me.dcRichV)
            'dcRichV_2
            Me.dcRichV_2 = New DataColumn("RichV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RichV_2 is a separate column from RichV. Both must be handled when V is processed.
            Me.dcRichV_2.MaxLength = 1
            Columns.Add(Me.dcRichV_2)
            'dcRichW
            Me.dcRichW = New DataColumn("RichW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichW.MaxLength = 1
            Columns.Add(Me.dcRichW)
            'dcRichX
            Me.dcRichX = New DataColumn("RichX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichX.MaxLength = 1
            Columns.Add(Me.dcRichX)
            'dcRichDI
            Me.dcRichDI = New DataColumn("RichDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichDI.MaxLength = 1
            Columns.Add(Me.dcRichDI)
            'dcRichVO
            Me.dcRichVO = New DataColumn("RichVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RichVO has bridator Comp partner named Comp_VO, not CompVO.
            Me.dcRichVO.MaxLength = 1
            Columns.Add(Me.dcRichVO)
            'dcRichComp
            Me.dcRichComp = New DataColumn("RichComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichComp.MaxLength = 1
            Columns.Add(Me.dcRichComp)
            'dcRichAcconti
            Me.dcRichAcconti = New DataColumn("RichAcconti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichAcconti.MaxLength = 1
            Columns.Add(Me.dcRichAcconti)
            'dcRichSocNoOp
            Me.dcRichSocNoOp = New DataColumn("RichSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RichComp, RichAcconti and RichSocNoOp close the Rich group. Their Comp partners are
            ' CompComp, CompAcconti and CompSocNoOp.
            Me.dcRichSocNoOp.MaxLength = 1
            Columns.Add(Me.dcRichSocNoOp)
            'dcCompAC
            Me.dcCompAC = New DataColumn("CompAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Comp group follows the Rich group in the same order, one column for each. The
            ' exceptions are that VO appears as Comp_VO and that CompEC is added at the end with
            ' no Rich partner.
            Me.dcCompAC.MaxLength = 1
            Columns.Add(Me.dcCompAC)
            'dcCompFC
            Me.dcCompFC = New DataColumn("CompFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompFC.MaxLength = 1
            Columns.Add(Me.dcCompFC)
            'dcCompOP
            Me.dcCompOP = New DataColumn("CompOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompOP.MaxLength = 1
            Columns.Add(Me.dcCompOP)
            'dcCompA
            Me.dcCompA = New DataColumn("CompA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompA.MaxLength = 1
            Columns.Add(Me.dcCompA)
            'dcCompB
            Me.dcCompB = New DataColumn("CompB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompB.MaxLength = 1
            Columns.Add(Me.dcCompB)
            'dcCompD
            Me.dcCompD = New DataColumn("CompD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompD.MaxLength = 1
            Columns.Add(Me.dcCompD)
            'dcCompE
            Me.dcCompE = New DataColumn("CompE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompE.MaxLength = 1
            Columns.Add(Me.dcCompE)
            'dcCompF
            Me.dcCompF = New DataColumn("CompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompF.MaxLength = 1
            Columns.Add(Me.dcCompF)
            'dcCompG
            Me.dcCompG = New DataColumn("CompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompG.MaxLength = 1
            Columns.Add(Me.dcCompG)
            'dcCompTR
            Me.dcCompTR = New DataColumn("CompTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompTR.MaxLength = 1
            Columns.Add(Me.dcCompTR)
            'dcCompH
            Me.dcCompH = New DataColumn("CompH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompH.MaxLength = 1
            Columns.Add(Me.dcCompH)
            'dcCompIrap
            Me.dcCompIrap = New DataColumn("CompIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompIrap.MaxLength = 1
            Columns.Add(Me.dcCompIrap)
            'dcCompJ
            Me.dcCompJ = New DataColumn("CompJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompJ.MaxLength = 1
            Columns.Add(Me.dcCompJ)
            'dcCompO_I
            Me.dcCompO_I = New DataColumn("CompO_I", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_I.MaxLength = 1
            Columns.Add(Me.dcCompO_I)
            'dcCompO_II
            Me.dcCompO_II = New DataColumn("CompO_II", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_II.MaxLength = 1
            Columns.Add(Me.dcCompO_II)
            'dcCompO_II_2
            Me.dcCompO_II_2 = New DataColumn("CompO_II_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_II_2.MaxLength = 1
            Columns.Add(Me.dcCompO_II_2)
            'dcCompO_II_3
            Me.dcCompO_II_3 = New DataColumn("CompO_II_3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_II_3.MaxLength = 1
            Columns.Add(Me.dcCompO_II_3)
            'dcCompL
            Me.dcCompL = New DataColumn("CompL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompL.MaxLength = 1
            Columns.Add(Me.dcCompL)
            'dcCompM
            Me.dcCompM = New DataColumn("CompM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompM.MaxLength = 1
            Columns.Add(Me.dcCompM)
            'dcCompN
            Me.dcCompN = New DataColumn("CompN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompN.MaxLength = 1
            Columns.Add(Me.dcCompN)
            'dcCompS
            Me.dcCompS = New DataColumn("CompS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompS.MaxLength = 1
            Columns.Add(Me.dcCompS)
            'dcCompP
            Me.dcCompP = New DataColumn("CompP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompP.MaxLength = 1
            Columns.Add(Me.dcCompP)
            'dcCompQ
            Me.dcCompQ = New DataColumn("CompQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompQ.MaxLength = 1
            Columns.Add(Me.dcCompQ)
            'dcCompT
            Me.dcCompT = New DataColumn("CompT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompT.MaxLength = 1
            Columns.Add(Me.dcCompT)
            'dcCompU
            Me.dcCompU = New DataColumn("CompU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompU.MaxLength = 1
            Columns.Add(Me.dcCompU)
            'dcCompV
            Me.dcCompV = New DataColumn("CompV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompV.MaxLength = 1
            Columns.Add(Me.dcCompV)
            'dcCompV_2
            Me.dcCompV_2 = New DataColumn("CompV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompV_2.MaxLength = 1
            Columns.Add(Me.dcCompV_2)
            'dcCompW
            Me.dcCompW = New DataColumn("CompW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompW.MaxLength = 1
            Columns.Add(Me.dcCompW)
            'dcCompX
            Me.dcCompX = New DataColumn("CompX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompX.MaxLength = 1
            Columns.Add(Me.dcCompX)
            'dcCompDI
            Me.dcCompDI = New DataColumn("CompDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompDI.MaxLength = 1
            Columns.Add(Me.dcCompDI)
            'dcComp_VO
            Me.dcComp_VO = New DataColumn("Comp_VO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Comp_VO, with an underscore, is a different column from CompVO near the top of this
            ' method. Both exist, so a mistyped name reads the other column's value without any
            ' error.
            Me.dcComp_VO.MaxLength = 1
            Columns.Add(Me.dcComp_VO)
            'dcCompComp
            Me.dcCompComp = New DataColumn("CompComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompComp.MaxLength = 1
            Columns.Add(Me.dcCompComp)
            'dcCompAcconti
            Me.dcCompAcconti = New DataColumn("CompAcconti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompAcconti.MaxLength = 1
            Columns.Add(Me.dcCompAcconti)
            'dcCompSocNoOp
            Me.dcCompSocNoOp = New DataColumn("CompSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompSocNoOp.MaxLength = 1
            Columns.Add(Me.dcCompSocNoOp)
            'dcCompEC
            Me.dcCompEC = New DataColumn("CompEC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompEC has an Old_CompEC partner but no Rich or Las partner.
            Me.dcCompEC.MaxLength = 1
            Columns.Add(Me.dcCompEC)
            'dcOld_CompAC
            Me.dcOld_CompAC = New DataColumn("Old_CompAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Old_Comp columns do not follow the Comp order. They include K and a single O,
            ' place S after X, and leave TR, DI and VO to be added much further down.
            Me.dcOld_CompAC.MaxLength = 1
            Columns.Add(Me.dcOld_CompAC)
            'dcOld_CompFC
            Me.dcOld_CompFC = New DataColumn("Old_CompFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompFC.MaxLength = 1
            Columns.Add(Me.dcOld_CompFC)
            'dcOld_CompOP
            Me.dcOld_CompOP = New DataColumn("Old_CompOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompOP.MaxLength = 1
            Columns.Add(Me.dcOld_CompOP)
            'dcOld_CompA
            Me.dcOld_CompA = New DataColumn("Old_CompA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompA.MaxLength = 1
            Columns.Add(Me.dcOld_CompA)
            'dcOld_CompB
            Me.dcOld_CompB = New DataColumn("Old_CompB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompB.MaxLength = 1
            Columns.Add(Me.dcOld_CompB)
            'dcOld_CompD
            Me.dcOld_CompD = New DataColumn("Old_CompD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompD.MaxLength = 1
            Columns.Add(Me.dcOld_CompD)
            'dcOld_CompE
            Me.dcOld_CompE = New DataColumn("Old_CompE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompE.MaxLength = 1
            Columns.Add(Me.dcOld_CompE)
            'dcOld_CompF
            Me.dcOld_CompF = New DataColumn("Old_CompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompF.MaxLength = 1
            Columns.Add(Me.dcOld_CompF)
            'dcOld_CompG
            Me.dcOld_CompG = New DataColumn("Old_CompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompG.MaxLength = 1
            Columns.Add(Me.dcOld_CompG)
            'dcOld_CompH
            Me.dcOld_CompH = New DataColumn("Old_CompH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompH.MaxLength = 1
            Columns.Add(Me.dcOld_CompH)
            'dcOld_CompIrap
            Me.dcOld_CompIrap = New DataColumn("Old_CompIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompIrap.MaxLength = 1
            Columns.Add(Me.dcOld_CompIrap)
            'dcOld_CompJ
            Me.dcOld_CompJ = New DataColumn("Old_CompJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompJ.MaxLength = 1
            Columns.Add(Me.dcOld_CompJ)
            'dcOld_CompK
            Me.dcOld_CompK = New DataColumn("Old_CompK", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Old_CompK has no Comp or Rich partner, only LasK.
            Me.dcOld_CompK.MaxLength = 1
            Columns.Add(Me.dcOld_CompK)
            'dcOld_CompL
            Me.dcOld_CompL = New DataColumn("Old_CompL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompL.MaxLength = 1
            Columns.Add(Me.dcOld_CompL)
            'dcOld_CompM
            Me.dcOld_CompM = New DataColumn("Old_CompM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompM.MaxLength = 1
            Columns.Add(Me.dcOld_CompM)
            'dcOld_CompN
            Me.dcOld_CompN = New DataColumn("Old_CompN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompN.MaxLength = 1
            Columns.Add(Me.dcOld_CompN)
            'dcOld_CompO
            Me.dcOld_CompO = New DataColumn("Old_CompO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompO.MaxLength = 1
            Columns.Add(Me.dcOld_CompO)
            'dcOld_CompP
            Me.dcOld_CompP = New DataColumn("Old_CompP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompP.MaxLength = 1
            Columns.Add(Me.dcOld_CompP)
            'dcOld_CompQ
            Me.dcOld_CompQ = New DataColumn("Old_CompQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompQ.MaxLength = 1
            Columns.Add(Me.dcOld_CompQ)
            'dcOld_CompT
            Me.dcOld_CompT = New DataColumn("Old_CompT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompT.MaxLength = 1
            Columns.Add(Me.dcOld_CompT)
            'dcOld_CompU
            Me.dcOld_CompU = New DataColumn("Old_CompU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompU.MaxLength = 1
            Columns.Add(Me.dcOld_CompU)
            'dcOld_CompV
            Me.dcOld_CompV = New DataColumn("Old_CompV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompV.MaxLength = 1
            Columns.Add(Me.dcOld_CompV)
            'dcOld_CompV_2
            Me.dcOld_CompV_2 = New DataColumn("Old_CompV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompV_2.MaxLength = 1
            Columns.Add(Me.dcOld_CompV_2)
            'dcOld_CompW
            Me.dcOld_CompW = New DataColumn("Old_CompW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompW.MaxLength = 1
            Columns.Add(Me.dcOld_CompW)
            'dcOld_CompX
            Me.dcOld_CompX = New DataColumn("Old_CompX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompX.MaxLength = 1
            Columns.Add(Me.dcOld_CompX)
            'dcOld_CompS
            Me.dcOld_CompS = New DataColumn("Old_CompS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Old_CompS comes after Old_CompX, unlike the letter order used in the Comp group.
            Me.dcOld_CompS.MaxLength = 1
            Columns.Add(Me.dcOld_CompS)
            'dcOld_CompComp
            Me.dcOld_CompComp = New DataColumn("Old_CompComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompComp.MaxLength = 1
            Columns.Add(Me.dcOld_CompComp)
            'dcOld_CompEC
            Me.dcOld_CompEC = New DataColumn("Old_CompEC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompEC.MaxLength = 1
            Columns.Add(Me.dcOld_CompEC)
            'dcOld_CompSocNoOp
            Me.dcOld_CompSocNoOp = New DataColumn("Old_CompSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompSocNoOp.MaxLength = 1
            Columns.Add(Me.dcOld_CompSocNoOp)
            'dcCompA_F
            Me.dcCompA_F = New DataColumn("CompA_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Comp_F group starts here. It has no AC, Irap, W or VO columns. The Irap side
            ' uses CompIP_F, CompIR_F and CompIS_F, added much further down.
            Me.dcCompA_F.MaxLength = 1
            Columns.Add(Me.dcCompA_F)
            'dcCompB_F
            Me.dcCompB_F = New DataColumn("CompB_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompB_F.MaxLength = 1
            Columns.Add(Me.dcCompB_F)
            'dcCompD_F
            Me.dcCompD_F = New DataColumn("CompD_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompD_F.MaxLength = 1
            Columns.Add(Me.dcCompD_F)
            'dcCompE_F
            Me.dcCompE_F = New DataColumn("CompE_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompE_F.MaxLength = 1
            Columns.Add(Me.dcCompE_F)
            'dcCompF_F
            Me.dcCompF_F = New DataColumn("CompF_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompF_F.MaxLength = 1
            Columns.Add(Me.dcCompF_F)
            'dcCompFC_F
            Me.dcCompFC_F = New DataColumn("CompFC_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompFC_F and CompOP_F come after CompF_F, not at the start as FC and OP do in the
            ' Comp group.
            Me.dcCompFC_F.MaxLength = 1
            Columns.Add(Me.dcCompFC_F)
            'dcCompOP_F
            Me.dcCompOP_F = New DataColumn("CompOP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompOP_F.MaxLength = 1
            Columns.Add(Me.dcCompOP_F)
            'dcCompG_F
            Me.dcCompG_F = New DataColumn("CompG_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompG_F.MaxLength = 1
            Columns.Add(Me.dcCompG_F)
            'dcCompTR_F
            Me.dcCompTR_F = New DataColumn("CompTR_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompTR_F.MaxLength = 1
            Columns.Add(Me.dcCompTR_F)
            'dcCompH_F
            Me.dcCompH_F = New DataColumn("CompH_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompH_F.MaxLength = 1
            Columns.Add(Me.dcCompH_F)
            'dcCompJ_F
            Me.dcCompJ_F = New DataColumn("CompJ_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompJ_F.MaxLength = 1
            Columns.Add(Me.dcCompJ_F)
            'dcCompL_F
            Me.dcCompL_F = New DataColumn("CompL_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompL_F.MaxLength = 1
            Columns.Add(Me.dcCompL_F)
            'dcCompM_F
            Me.dcCompM_F = New DataColumn("CompM_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompM_F.MaxLength = 1
            Columns.Add(Me.dcCompM_F)
            'dcCompN_F
            Me.dcCompN_F = New DataColumn("CompN_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompN_F.MaxLength = 1
            Columns.Add(Me.dcCompN_F)
            'dcCompO_F
            Me.dcCompO_F = New DataColumn("CompO_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_F.MaxLength = 1
            Columns.Add(Me.dcCompO_F)
            'dcCompP_F
            Me.dcCompP_F = New DataColumn("CompP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompP_F.MaxLength = 1
            Columns.Add(Me.dcCompP_F)
            'dcCompQ_F
            Me.dcCompQ_F = New DataColumn("CompQ_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompQ_F.MaxLength = 1
            Columns.Add(Me.dcCompQ_F)
            'dcCompS_F
            Me.dcCompS_F = New DataColumn("CompS_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompS_F.MaxLength = 1
            Columns.Add(Me.dcCompS_F)
            'dcCompT_F
            Me.dcCompT_F = New DataColumn("CompT_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompT_F.MaxLength = 1
            Columns.Add(Me.dcCompT_F)
            'dcCompU_F
            Me.dcCompU_F = New DataColumn("CompU_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompU_F.MaxLength = 1
            Columns.Add(Me.dcCompU_F)
            'dcCompV_F
            Me.dcCompV_F = New DataColumn("CompV_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompV_F.MaxLength = 1
            Columns.Add(Me.dcCompV_F)
            'dcCompX_F
            Me.dcCompX_F = New DataColumn("CompX_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompX_F.MaxLength = 1
            Columns.Add(Me.dcCompX_F)
            'dcCompDI_F
            Me.dcCompDI_F = New DataColumn("CompDI_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompDI_F.MaxLength = 1
            Columns.Add(Me.dcCompDI_F)
            'dcSituazPart
            Me.dcSituazPart = New DataColumn("SituazPart", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' SituazPart holds up to 2 characters. SituazPart_IRAP further down has the same
            ' width.
            Me.dcSituazPart.MaxLength = 2
            Columns.Add(Me.dcSituazPart)
            'dcNumIntSTS
            Me.dcNumIntSTS = New DataColumn("NumIntSTS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumIntSTS is an Int16 count, so it tops out at 32767.
            Columns.Add(Me.dcNumIntSTS)
            'dcTipoStampa
            Me.dcTipoStampa = New DataColumn("TipoStampa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' TipoStampa holds a single character.
            Me.dcTipoStampa.MaxLength = 1
            Columns.Add(Me.dcTipoStampa)
            'dcDisplaySt
            Me.dcDisplaySt = New DataColumn("DisplaySt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DisplaySt holds at most 18 characters. A longer display string throws when set
            ' rather than being cut.
            Me.dcDisplaySt.MaxLength = 18
            Columns.Add(Me.dcDisplaySt)
            'dcM750Impegno
            Me.dcM750Impegno = New DataColumn("M750Impegno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' M750Impegno and M750Impegno_IRAP are separate single-character flags.
            Me.dcM750Impegno.MaxLength = 1
            Columns.Add(Me.dcM750Impegno)
            'dcM750Impegno_IRAP
            Me.dcM750Impegno_IRAP = New DataColumn("M750Impegno_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcM750Impegno_IRAP.MaxLength = 1
            Columns.Add(Me.dcM750Impegno_IRAP)
            'dcNumBase
            Me.dcNumBase = New DataColumn("NumBase", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumBase)
            'dcNumA
            Me.dcNumA = New DataColumn("NumA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumA)
            'dcNumB
            Me.dcNumB = New DataColumn("NumB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumB)
            'dcNumD
            Me.dcNumD = New DataColumn("NumD", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumD)
            'dcNumE
            Me.dcNumE = New DataColumn("NumE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumE)
            'dcNumF
            Me.dcNumF = New DataColumn("NumF", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumF)
            'dcNumG
            Me.dcNumG = New DataColumn("NumG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumG)
            'dcNumTR
            Me.dcNumTR = New DataColumn("NumTR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumTR)
            'dcNumH
            Me.dcNumH = New DataColumn("NumH", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumH)
            'dcNumHSezI
            Me.dcNumHSezI = New DataColumn("NumHSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumHSezI sits next to NumH as bridator own column. Setting NumH does not update it.
            Columns.Add(Me.dcNumHSezI)
            'dcNumJ
            Me.dcNumJ = New DataColumn("NumJ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumJ)
            'dcNumJSezI
            Me.dcNumJSezI = New DataColumn("NumJSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumJSezI)
            'dcNumL
            Me.dcNumL = New DataColumn("NumL", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumL)
            'dcNumL1
            Me.dcNumL1 = New DataColumn("NumL1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumL1 and NumL2 are separate from NumL and from each other.
            Columns.Add(Me.dcNumL1)
            'dcNumL2
            Me.dcNumL2 = New DataColumn("NumL2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumL2)
            'dcNumM
            Me.dcNumM = New DataColumn("NumM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumM)
            'dcNumMSezI
            Me.dcNumMSezI = New DataColumn("NumMSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezI)
            'dcNumMSezII
            Me.dcNumMSezII = New DataColumn("NumMSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezII)
            'dcNumMSezIII
            Me.dcNumMSezIII = New DataColumn("NumMSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezIII)
            'dcNumMSezIV
            Me.dcNumMSezIV = New DataColumn("NumMSezIV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezIV)
            'dcNumMSezV
            Me.dcNumMSezV = New DataColumn("NumMSezV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezV)
            'dcNumMSezVII
            Me.dcNumMSezVII = New DataColumn("NumMSezVII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezVII)
            'dcNumO
            Me.dcNumO = New DataColumn("NumO", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumO)
            'dcNumOSezI
            Me.dcNumOSezI = New DataColumn("NumOSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumOSezI)
            'dcNumOSezII
            Me.dcNumOSezII = New DataColumn("NumOSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumOSezII)
            'dcNumP
            Me.dcNumP = New DataColumn("NumP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumP)
            'dcNumQ
            Me.dcNumQ = New DataColumn("NumQ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumQ)
            'dcNumQSezIII
            Me.dcNumQSezIII = New DataColumn("NumQSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumQSezIII)
            'dcNumQSezVIB
            Me.dcNumQSezVIB = New DataColumn("NumQSezVIB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumQSezVIB)
            'dcNumQSezXIX
            Me.dcNumQSezXIX = New DataColumn("NumQSezXIX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumQSezXIX)
            'dcNumS
            Me.dcNumS = New DataColumn("NumS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS is followed by a run of NumS_ counts. More NumS_ columns are added much further
            ' down, so they are not contiguous in ordinal order.
            Columns.Add(Me.dcNumS)
            'dcNumS_F
            Me.dcNumS_F = New DataColumn("NumS_F", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_F)
            'dcNumS_G
            Me.dcNumS_G = New DataColumn("NumS_G", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_G)
            'dcNumS_N
            Me.dcNumS_N = New DataColumn("NumS_N", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_N)
            'dcNumS_RighiS41
            Me.dcNumS_RighiS41 = New DataColumn("NumS_RighiS41", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiS41)
            'dcFiller01
            Me.dcFiller01 = New DataColumn("Filler01", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Filler01 is an Int16 column between NumS_RighiS41 and NumS_RighiRAI. Removing it
            ' would shift the ordinal of every column after it.
            Columns.Add(Me.dcFiller01)
            'dcNumS_RighiRAI
            Me.dcNumS_RighiRAI = New DataColumn("NumS_RighiRAI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiRAI)
            'dcNumS_RighiS401
            Me.dcNumS_RighiS401 = New DataColumn("NumS_RighiS401", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiS401)
            'dcNumS_RighiS402
            Me.dcNumS_RighiS402 = New DataColumn("NumS_RighiS402", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiS402)
            'dcNumT
            Me.dcNumT = New DataColumn("NumT", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumT comes with bridator own section counts, NumTSezIII, NumTSezPart and NumTSezVIII.
            Columns.Add(Me.dcNumT)
            'dcNumTSezIII
            Me.dcNumTSezIII = New DataColumn("NumTSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumTSezIII)
            'dcNumTSezPart
            Me.dcNumTSezPart = New DataColumn("NumTSezPart", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumTSezPart)
            'dcNumTSezVIII
            Me.dcNumTSezVIII = New DataColumn("NumTSezVIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumTSezVIII)
            'dcNumU
            Me.dcNumU = New DataColumn("NumU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumU)
            'dcNumUSezI
            Me.dcNumUSezI = New DataColumn("NumUSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezI)
            'dcNumUSezIIIA
            Me.dcNumUSezIIIA = New DataColumn("NumUSezIIIA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezIIIA)
            'dcNumUSezIIIB
            Me.dcNumUSezIIIB = New DataColumn("NumUSezIIIB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezIIIB)
            'dcNumUSezIIIC_3
            Me.dcNumUSezIIIC_3 = New DataColumn("NumUSezIIIC_3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' The NumUSezIIIC columns carry suffixes 3, 4 and 5 only. A loop over them starts at
            ' 3, not 1.
            Columns.Add(Me.dcNumUSezIIIC_3)
            'dcNumUSezIIIC_4
            Me.dcNumUSezIIIC_4 = New DataColumn("NumUSezIIIC_4", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezIIIC_4)
            'dcNumUSezIIIC_5
            Me.dcNumUSezIIIC_5 = New DataColumn("NumUSezIIIC_5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezIIIC_5)
            'dcNumV
            Me.dcNumV = New DataColumn("NumV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumV)
            'dcNumVSezI
            Me.dcNumVSezI = New DataColumn("NumVSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumVSezI)
            'dcNumVSezII
            Me.dcNumVSezII = New DataColumn("NumVSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumVSezII)
            'dcNumW_I
            Me.dcNumW_I = New DataColumn("NumW_I", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumW_I is added before NumW, so bridator ordinal is the lower of the two.
            Columns.Add(Me.dcNumW_I)
            'dcNumW
            Me.dcNumW = New DataColumn("NumW", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumW)
            'dcNumAC
            Me.dcNumAC = New DataColumn("NumAC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumAC, NumFC, NumOP and NumDI come after the letter counts, not at the start as in
            ' the Rich and Comp groups.
            Columns.Add(Me.dcNumAC)
            'dcNumFC
            Me.dcNumFC = New DataColumn("NumFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumFC)
            'dcNumOP
            Me.dcNumOP = New DataColumn("NumOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumOP)
            'dcNumDI
            Me.dcNumDI = New DataColumn("NumDI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumDI)
            'dcLasBase
            Me.dcLasBase = New DataColumn("LasBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Las columns start with LasBase and then follow letter codes. They include K and
            ' a single O, and end with VO, AC, FC and OP rather than starting with AC, FC and OP.
            Me.dcLasBase.MaxLength = 1
            Columns.Add(Me.dcLasBase)
            'dcLasA
            Me.dcLasA = New DataColumn("LasA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasA.MaxLength = 1
            Columns.Add(Me.dcLasA)
            'dcLasB
            Me.dcLasB = New DataColumn("LasB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasB.MaxLength = 1
            Columns.Add(Me.dcLasB)
            'dcLasD
            Me.dcLasD = New DataColumn("LasD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasD.MaxLength = 1
            Columns.Add(Me.dcLasD)
            'dcLasE
            Me.dcLasE = New DataColumn("LasE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasE.MaxLength = 1
            Columns.Add(Me.dcLasE)
            'dcLasF
            Me.dcLasF = New DataColumn("LasF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasF.MaxLength = 1
            Columns.Add(Me.dcLasF)
            'dcLasG
            Me.dcLasG = New DataColumn("LasG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasG.MaxLength = 1
            Columns.Add(Me.dcLasG)
            'dcLasTR
            Me.dcLasTR = New DataColumn("LasTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasTR.MaxLength = 1
            Columns.Add(Me.dcLasTR)
            'dcLasH
            Me.dcLasH = New DataColumn("LasH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasH.MaxLength = 1
            Columns.Add(Me.dcLasH)
            'dcLasJ
            Me.dcLasJ = New DataColumn("LasJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasJ.MaxLength = 1
            Columns.Add(Me.dcLasJ)
            'dcLasK
            Me.dcLasK = New DataColumn("LasK", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' LasK is one of only two K columns in the table; the other is Old_CompK.
            Me.dcLasK.MaxLength = 1
            Columns.Add(Me.dcLasK)
            'dcLasL
            Me.dcLasL = New DataColumn("LasL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasL.MaxLength = 1
            Columns.Add(Me.dcLasL)
            'dcLasM
            Me.dcLasM = New DataColumn("LasM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasM.MaxLength = 1
            Columns.Add(Me.dcLasM)
            'dcLasN
            Me.dcLasN = New DataColumn("LasN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasN.MaxLength = 1
            Columns.Add(Me.dcLasN)
            'dcLasO
            Me.dcLasO = New DataColumn("LasO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasO.MaxLength = 1
            Columns.Add(Me.dcLasO)
            'dcLasP
            Me.dcLasP = New DataColumn("LasP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasP.MaxLength = 1
            Columns.Add(Me.dcLasP)
            'dcLasQ
            Me.dcLasQ = New DataColumn("LasQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasQ.MaxLength = 1
            Columns.Add(Me.dcLasQ)
            'dcLasS
            Me.dcLasS = New DataColumn("LasS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasS.MaxLength = 1
            Columns.Add(Me.dcLasS)
            'dcLasT
            Me.dcLasT = New DataColumn("LasT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasT.MaxLength = 1
            Columns.Add(Me.dcLasT)
            'dcLasU
            Me.dcLasU = New DataColumn("LasU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasU.MaxLength = 1
            Columns.Add(Me.dcLasU)
            'dcLasV
            Me.dcLasV = New DataColumn("LasV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasV.MaxLength = 1
            Columns.Add(Me.dcLasV)
            'dcLasW
            Me.dcLasW = New DataColumn("LasW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasW.MaxLength = 1
            Columns.Add(Me.dcLasW)
            'dcLasX
            Me.dcLasX = New DataColumn("LasX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasX.MaxLength = 1
            Columns.Add(Me.dcLasX)
            'dcLasDI
            Me.dcLasDI = New DataColumn("LasDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasDI.MaxLength = 1
            Columns.Add(Me.dcLasDI)
            'dcLasVO
            Me.dcLasVO = New DataColumn("LasVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasVO.MaxLength = 1
            Columns.Add(Me.dcLasVO)
            'dcLasAC
            Me.dcLasAC = New DataColumn("LasAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasAC.MaxLength = 1
            Columns.Add(Me.dcLasAC)
            'dcLasFC
            Me.dcLasFC = New DataColumn("LasFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasFC.MaxLength = 1
            Columns.Add(Me.dcLasFC)
            'dcLasOP
            Me.dcLasOP = New DataColumn("LasOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasOP.MaxLength = 1
            Columns.Add(Me.dcLasOP)
            'dcVistoConf
            Me.dcVistoConf = New DataColumn("VistoConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' VistoConf and EsoneroVistoConf are separate single-character columns. VistoConf_IRAP
            ' and EsoneroVC_IRAP are their IRAP counterparts.
            Me.dcVistoConf.MaxLength = 1
            Columns.Add(Me.dcVistoConf)
            'dcEsoneroVistoConf
            Me.dcEsoneroVistoConf = New DataColumn("EsoneroVistoConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEsoneroVistoConf.MaxLength = 1
            Columns.Add(Me.dcEsoneroVistoConf)
            'dcDatPresenta
            Me.dcDatPresenta = New DataColumn("DatPresenta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatPresenta holds at most 8 characters, the same as DatPresenta_IRAP.
            Me.dcDatPresenta.MaxLength = 8
            Columns.Add(Me.dcDatPresenta)
            'dcNumProtTel1
            Me.dcNumProtTel1 = New DataColumn("NumProtTel1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' NumProtTel1 holds 17 characters and NumProtTel2 holds 6. The IRAP pair further down
            ' uses the same widths, so values move between the two pairs without trimming.
            Me.dcNumProtTel1.MaxLength = 17
            Columns.Add(Me.dcNumProtTel1)
            'dcNumProtTel2
            Me.dcNumProtTel2 = New DataColumn("NumProtTel2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumProtTel2.MaxLength = 6
            Columns.Add(Me.dcNumProtTel2)
            'dcTipoPres
            Me.dcTipoPres = New DataColumn("TipoPres", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' TipoPres is Int16, so a new row reads DBNull here until it is set.
            Columns.Add(Me.dcTipoPres)
            'dcCerTrib
            Me.dcCerTrib = New DataColumn("CerTrib", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CerTrib and ScritContab are single characters.
            Me.dcCerTrib.MaxLength = 1
            Columns.Add(Me.dcCerTrib)
            'dcScritContab
            Me.dcScritContab = New DataColumn("ScritContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScritContab.MaxLength = 1
            Columns.Add(Me.dcScritContab)
            'dcInvioAvviso
            Me.dcInvioAvviso = New DataColumn("InvioAvviso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' InvioAvviso and RicezAvviso are independent one-character flags. Nothing here ties a
            ' receipt flag to bridator send flag.
            Me.dcInvioAvviso.MaxLength = 1
            Columns.Add(Me.dcInvioAvviso)
            'dcRicezAvviso
            Me.dcRicezAvviso = New DataColumn("RicezAvviso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicezAvviso.MaxLength = 1
            Columns.Add(Me.dcRicezAvviso)
            'dcAnnotazioni
            Me.dcAnnotazioni = New DataColumn("Annotazioni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Annotazioni holds at most 20 characters. Longer free text is rejected when set
            ' rather than being cut.
            Me.dcAnnotazioni.MaxLength = 20
            Columns.Add(Me.dcAnnotazioni)
            'dcVistoConf_IRAP
            Me.dcVistoConf_IRAP = New DataColumn("VistoConf_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The _IRAP columns from here mirror the filing columns above with the same widths.
            Me.dcVistoConf_IRAP.MaxLength = 1
            Columns.Add(Me.dcVistoConf_IRAP)
            'dcDatPresenta_IRAP
            Me.dcDatPresenta_IRAP = New DataColumn("DatPresenta_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatPresenta_IRAP.MaxLength = 8
            Columns.Add(Me.dcDatPresenta_IRAP)
            'dcNumProtTel1_IRAP
            Me.dcNumProtTel1_IRAP = New DataColumn("NumProtTel1_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumProtTel1_IRAP.MaxLength = 17
            Columns.Add(Me.dcNumProtTel1_IRAP)
            'dcNumProtTel2_IRAP
            Me.dcNumProtTel2_IRAP = New DataColumn("NumProtTel2_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumProtTel2_IRAP.MaxLength = 6
            Columns.Add(Me.dcNumProtTel2_IRAP)
            'dcTipoPres_IRAP
            Me.dcTipoPres_IRAP = New DataColumn("TipoPres_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcTipoPres_IRAP)
            'dcInvioAvviso_IRAP
            Me.dcInvioAvviso_IRAP = New DataColumn("InvioAvviso_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcInvioAvviso_IRAP.MaxLength = 1
            Columns.Add(Me.dcInvioAvviso_IRAP)
            'dcRicezAvviso_IRAP
            Me.dcRicezAvviso_IRAP = New DataColumn("RicezAvviso_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicezAvviso_IRAP.MaxLength = 1
            Columns.Add(Me.dcRicezAvviso_IRAP)
            'dcInvioAltreCom_IRAP
            Me.dcInvioAltreCom_IRAP = New DataColumn("InvioAltreCom_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' InvioAltreCom_IRAP and RicezAltreCom_IRAP are added here. Their non-IRAP twins come
            ' much further down, so the two pairs are far apart in ordinal order.
            Me.dcInvioAltreCom_IRAP.MaxLength = 1
            Columns.Add(Me.dcInvioAltreCom_IRAP)
            'dcRicezAltreCom_IRAP
            Me.dcRicezAltreCom_IRAP = New DataColumn("RicezAltreCom_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicezAltreCom_IRAP.MaxLength = 1
            Columns.Add(Me.dcRicezAltreCom_IRAP)
            'dcScartata_IRAP
            Me.dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Scartata_IRAP has no non-IRAP twin in this table.
            Me.dcScartata_IRAP.MaxLength = 1
            Columns.Add(Me.dcScartata_IRAP)
            'dcVar_Data
            Me.dcVar_Data = New DataColumn("Var_Data", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Var_Data, Var_Ora and Var_SiglaOp form a stamp of 8, 6 and 10 characters. The Studi,
            ' Red, Sta, Irap and Arch stamps below use the same widths, so a value that fits one
            ' stamp fits them all.
            Me.dcVar_Data.MaxLength = 8
            Columns.Add(Me.dcVar_Data)
            'dcVar_Ora
            Me.dcVar_Ora = New DataColumn("Var_Ora", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora.MaxLength = 6
            Columns.Add(Me.dcVar_Ora)
            'dcVar_SiglaOp
            Me.dcVar_SiglaOp = New DataColumn("Var_SiglaOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp.MaxLength = 10
            Columns.Add(Me.dcVar_SiglaOp)
            'dcVar_Data_Studi
            Me.dcVar_Data_Studi = New DataColumn("Var_Data_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Studi stamp repeats the 8, 6 and 10 widths of the Var_ stamp.
            Me.dcVar_Data_Studi.MaxLength = 8
            Columns.Add(Me.dcVar_Data_Studi)
            'dcVar_Ora_Studi
            Me.dcVar_Ora_Studi = New DataColumn("Var_Ora_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora_Studi.MaxLength = 6
            Columns.Add(Me.dcVar_Ora_Studi)
            'dcVar_SiglaOp_Studi
            Me.dcVar_SiglaOp_Studi = New DataColumn("Var_SiglaOp_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp_Studi.MaxLength = 10
            Columns.Add(Me.dcVar_SiglaOp_Studi)
            'dcVar_Data_Red
            Me.dcVar_Data_Red = New DataColumn("Var_Data_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Red stamp repeats the 8, 6 and 10 widths.
            Me.dcVar_Data_Red.MaxLength = 8
            Columns.Add(Me.dcVar_Data_Red)
            'dcVar_Ora_Red
            Me.dcVar_Ora_Red = New DataColumn("Var_Ora_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora_Red.MaxLength = 6
            Columns.Add(Me.dcVar_Ora_Red)
            'dcVar_SiglaOp_Red
            Me.dcVar_SiglaOp_Red = New DataColumn("Var_SiglaOp_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp_Red.MaxLength = 10
            Columns.Add(Me.dcVar_SiglaOp_Red)
            'dcDatCtrl
            Me.dcDatCtrl = New DataColumn("DatCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Ctrl stamp names bridator columns DatCtrl, OraCtrl and SiglaOpCtrl rather than using
            ' the Var_ pattern, but keeps the 8, 6 and 10 widths.
            Me.dcDatCtrl.MaxLength = 8
            Columns.Add(Me.dcDatCtrl)
            'dcOraCtrl
            Me.dcOraCtrl = New DataColumn("OraCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraCtrl.MaxLength = 6
            Columns.Add(Me.dcOraCtrl)
            'dcSiglaOpCtrl
            Me.dcSiglaOpCtrl = New DataColumn("SiglaOpCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOpCtrl.MaxLength = 10
            Columns.Add(Me.dcSiglaOpCtrl)
            'dcData_Sta
            Me.dcData_Sta = New DataColumn("Data_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Sta stamp uses Data_Sta, Ora_Sta and SiglaOp_Sta, with widths 8, 6 and 10.
            Me.dcData_Sta.MaxLength = 8
            Columns.Add(Me.dcData_Sta)
            'dcOra_Sta
            Me.dcOra_Sta = New DataColumn("Ora_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOra_Sta.MaxLength = 6
            Columns.Add(Me.dcOra_Sta)
            'dcSiglaOp_Sta
            Me.dcSiglaOp_Sta = New DataColumn("SiglaOp_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOp_Sta.MaxLength = 10
            Columns.Add(Me.dcSiglaOp_Sta)
            'dcDatVarForn
            Me.dcDatVarForn = New DataColumn("DatVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The operator column that follows DatVarForn and OraVarForn is named SiglaOp_Sca, not
            ' after Forn.
            Me.dcDatVarForn.MaxLength = 8
            Columns.Add(Me.dcDatVarForn)
            'dcOraVarForn
            Me.dcOraVarForn = New DataColumn("OraVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarForn.MaxLength = 6
            Columns.Add(Me.dcOraVarForn)
            'dcSiglaOp_Sca
            Me.dcSiglaOp_Sca = New DataColumn("SiglaOp_Sca", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOp_Sca.MaxLength = 10
            Columns.Add(Me.dcSiglaOp_Sca)
            'dcVar_Data_Irap
            Me.dcVar_Data_Irap = New DataColumn("Var_Data_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Irap stamps repeat the Var_, Ctrl, Sta and Forn stamps above with an _Irap
            ' suffix and the same widths.
            Me.dcVar_Data_Irap.MaxLength = 8
            Columns.Add(Me.dcVar_Data_Irap)
            'dcVar_Ora_Irap
            Me.dcVar_Ora_Irap = New DataColumn("Var_Ora_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora_Irap.MaxLength = 6
            Columns.Add(Me.dcVar_Ora_Irap)
            'dcVar_SiglaOp_Irap
            Me.dcVar_SiglaOp_Irap = New DataColumn("Var_SiglaOp_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp_Irap.MaxLength = 10
            Columns.Add(Me.dcVar_SiglaOp_Irap)
            'dcDatCtrl_Irap
            Me.dcDatCtrl_Irap = New DataColumn("DatCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatCtrl_Irap.MaxLength = 8
            Columns.Add(Me.dcDatCtrl_Irap)
            'dcOraCtrl_Irap
            Me.dcOraCtrl_Irap = New DataColumn("OraCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraCtrl_Irap.MaxLength = 6
            Columns.Add(Me.dcOraCtrl_Irap)
            'dcSiglaOpCtrl_Irap
            Me.dcSiglaOpCtrl_Irap = New DataColumn("SiglaOpCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOpCtrl_Irap.MaxLength = 10
            Columns.Add(Me.dcSiglaOpCtrl_Irap)
            'dcData_Sta_Irap
            Me.dcData_Sta_Irap = New DataColumn("Data_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcData_Sta_Irap.MaxLength = 8
            Columns.Add(Me.dcData_Sta_Irap)
            'dcOra_Sta_Irap
            Me.dcOra_Sta_Irap = New DataColumn("Ora_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOra_Sta_Irap.MaxLength = 6
            Columns.Add(Me.dcOra_Sta_Irap)
            'dcSiglaOp_Sta_Irap
            Me.dcSiglaOp_Sta_Irap = New DataColumn("SiglaOp_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOp_Sta_Irap.MaxLength = 10
            Columns.Add(Me.dcSiglaOp_Sta_Irap)
            'dcDatVarForn_Irap
            Me.dcDatVarForn_Irap = New DataColumn("DatVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarForn_Irap.MaxLength = 8
            Columns.Add(Me.dcDatVarForn_Irap)
            'dcOraVarForn_Irap
            Me.dcOraVarForn_Irap = New DataColumn("OraVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarForn_Irap.MaxLength = 6
            Columns.Add(Me.dcOraVarForn_Irap)
            'dcSiglaOp_Sca_Irap
            Me.dcSiglaOp_Sca_Irap = New DataColumn("SiglaOp_Sca_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOp_Sca_Irap.MaxLength = 10
            Columns.Add(Me.dcSiglaOp_Sca_Irap)
            'dcCompTer
            Me.dcCompTer = New DataColumn("CompTer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompTer and CompFab are single-character flags. NumIns_Ter and NumIns_Fab further
            ' down are separate Int64 columns.
            Me.dcCompTer.MaxLength = 1
            Columns.Add(Me.dcCompTer)
            'dcCompFab
            Me.dcCompFab = New DataColumn("CompFab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompFab.MaxLength = 1
            Columns.Add(Me.dcCompFab)
            'dcMessaggi
            Me.dcMessaggi = New DataColumn("Messaggi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Messaggi is an Int16 count, while EseguiMes just after it is a single character.
            Columns.Add(Me.dcMessaggi)
            'dcEseguiMes
            Me.dcEseguiMes = New DataColumn("EseguiMes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEseguiMes.MaxLength = 1
            Columns.Add(Me.dcEseguiMes)
            'dcGestF24
            Me.dcGestF24 = New DataColumn("GestF24", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' GestF24 is Int16.
            Columns.Add(Me.dcGestF24)
            'dcDaCalcolare
            Me.dcDaCalcolare = New DataColumn("DaCalcolare", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDaCalcolare.MaxLength = 1
            ' DaCalcolare holds a single character.
            Columns.Add(Me.dcDaCalcolare)
            'dcNumS_F_CFC
            Me.dcNumS_F_CFC = New DataColumn("NumS_F_CFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS_F_CFC and NumS_G_CFC are Int16 counts separate from NumS_F and NumS_G.
            Columns.Add(Me.dcNumS_F_CFC)
            'dcNumS_G_CFC
            Me.dcNumS_G_CFC = New DataColumn("NumS_G_CFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_G_CFC)
            'dcNumIns_Ter
            Me.dcNumIns_Ter = New DataColumn("NumIns_Ter", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_Ter)
            'dcNumIns_Fab
            Me.dcNumIns_Fab = New DataColumn("NumIns_Fab", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_Fab)
            'dcNumIns_RO_I
            Me.dcNumIns_RO_I = New DataColumn("NumIns_RO_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RO_I)
            'dcNumIns_RO_II
            Me.dcNumIns_RO_II = New DataColumn("NumIns_RO_II", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RO_II)
            'dcNumIns_RP
            Me.dcNumIns_RP = New DataColumn("NumIns_RP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RP)
            'dcNumIns_RV_I
            Me.dcNumIns_RV_I = New DataColumn("NumIns_RV_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RV_I)
            'dcNumIns_RW
            Me.dcNumIns_RW = New DataColumn("NumIns_RW", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RW)
            'dcDicErrRedditi
            Me.dcDicErrRedditi = New DataColumn("DicErrRedditi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DicErrRedditi and DicErrStudi are independent single-character flags.
            Me.dcDicErrRedditi.MaxLength = 1
            Columns.Add(Me.dcDicErrRedditi)
            'dcDicErrStudi
            Me.dcDicErrStudi = New DataColumn("DicErrStudi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDicErrStudi.MaxLength = 1
            Columns.Add(Me.dcDicErrStudi)
            'dcDatVarRERFRG
            Me.dcDatVarRERFRG = New DataColumn("DatVarRERFRG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarRERFRG and OraVarRERFRG form a date and time pair of 8 and 6 characters with
            ' no operator column.
            Me.dcDatVarRERFRG.MaxLength = 8
            Columns.Add(Me.dcDatVarRERFRG)
            'dcOraVarRERFRG
            Me.dcOraVarRERFRG = New DataColumn("OraVarRERFRG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarRERFRG.MaxLength = 6
            Columns.Add(Me.dcOraVarRERFRG)
            'dcDatVarGer
            Me.dcDatVarGer = New DataColumn("DatVarGer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarGer.MaxLength = 8
            Columns.Add(Me.dcDatVarGer)
            'dcOraVarGer
            Me.dcOraVarGer = New DataColumn("OraVarGer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarGer.MaxLength = 6
            Columns.Add(Me.dcOraVarGer)
            'dcLasStaUni
            Me.dcLasStaUni = New DataColumn("LasStaUni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasStaUni.MaxLength = 1
            ' LasStaUni is a single character, added apart from the other Las columns.
            Columns.Add(Me.dcLasStaUni)
            'dcRicalcola750
            Me.dcRicalcola750 = New DataColumn("Ricalcola750", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicalcola750.MaxLength = 1
            ' Ricalcola750 holds a single character.
            Columns.Add(Me.dcRicalcola750)
            'dcForzatura_Irap
            Me.dcForzatura_Irap = New DataColumn("Forzatura_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Forzatura_Irap is Int16 like Forzatura, with the same range of -32768 to 32767.
            Columns.Add(Me.dcForzatura_Irap)
            'dcSituazPart_IRAP
            Me.dcSituazPart_IRAP = New DataColumn("SituazPart_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSituazPart_IRAP.MaxLength = 2
            Columns.Add(Me.dcSituazPart_IRAP)
            'dcCompIP_F
            Me.dcCompIP_F = New DataColumn("CompIP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompIP_F, CompIR_F and CompIS_F stand in for Irap in the Comp_F group.
            Me.dcCompIP_F.MaxLength = 1
            Columns.Add(Me.dcCompIP_F)
            'dcCompIR_F
            Me.dcCompIR_F = New DataColumn("CompIR_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompIR_F.MaxLength = 1
            Columns.Add(Me.dcCompIR_F)
            'dcCompIS_F
            Me.dcCompIS_F = New DataColumn("CompIS_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompIS_F.MaxLength = 1
            Columns.Add(Me.dcCompIS_F)
            'dcLasIrapBase
            Me.dcLasIrapBase = New DataColumn("LasIrapBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' LasIrapBase, LasIrapIP, LasIrapIR and LasIrapIS are separate from LasBase and from
            ' the other Las columns.
            Me.dcLasIrapBase.MaxLength = 1
            Columns.Add(Me.dcLasIrapBase)
            'dcLasIrapIP
            Me.dcLasIrapIP = New DataColumn("LasIrapIP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasIrapIP.MaxLength = 1
            Columns.Add(Me.dcLasIrapIP)
            'dcLasIrapIR
            Me.dcLasIrapIR = New DataColumn("LasIrapIR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasIrapIR.MaxLength = 1
            Columns.Add(Me.dcLasIrapIR)
            'dcLasIrapIS
            Me.dcLasIrapIS = New DataColumn("LasIrapIS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasIrapIS.MaxLength = 1
            Columns.Add(Me.dcLasIrapIS)
            'dcNum_Irap
            Me.dcNum_Irap = New DataColumn("Num_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' The IRAP counts use a Num_ prefix with an underscore, unlike the Num counts above.
            Columns.Add(Me.dcNum_Irap)
            'dcNum_Irap_SezV
            Me.dcNum_Irap_SezV = New DataColumn("Num_Irap_SezV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNum_Irap_SezV)
            'dcNum_IrapIR
            Me.dcNum_IrapIR = New DataColumn("Num_IrapIR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNum_IrapIR)
            'dcNum_IrapIS
            Me.dcNum_IrapIS = New DataColumn("Num_IrapIS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNum_IrapIS)
            'dcBlackOut
            Me.dcBlackOut = New DataColumn("BlackOut", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBlackOut.MaxLength = 1
            ' BlackOut holds a single character.
            Columns.Add(Me.dcBlackOut)
            'dcDatVarF24
            Me.dcDatVarF24 = New DataColumn("DatVarF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarF24.MaxLength = 8
            ' DatVarF24 and OraVarF24 are a different pair from Var_DataF24 and Var_OraF24 further
            ' down. Both pairs exist, so the names must not be mixed up.
            Columns.Add(Me.dcDatVarF24)
            'dcOraVarF24
            Me.dcOraVarF24 = New DataColumn("OraVarF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarF24.MaxLength = 6
            Columns.Add(Me.dcOraVarF24)
            'dcChkLst_LettYes
            Me.dcChkLst_LettYes = New DataColumn("ChkLst_LettYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Each checklist item uses three separate one-character columns: Yes, No and UnNec.
            ' Nothing in this table stops more than one of the three from being set, or all three
            ' from staying DBNull.
            Me.dcChkLst_LettYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettYes)
            'dcChkLst_LettNo
            Me.dcChkLst_LettNo = New DataColumn("ChkLst_LettNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettNo)
            'dcChkLst_LettUnNec
            Me.dcChkLst_LettUnNec = New DataColumn("ChkLst_LettUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettUnNec)
            'dcChkLst_DocYes
            Me.dcChkLst_DocYes = New DataColumn("ChkLst_DocYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DocYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_DocYes)
            'dcChkLst_DocNo
            Me.dcChkLst_DocNo = New DataColumn("ChkLst_DocNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DocNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_DocNo)
            'dcChkLst_DocUnNec
            Me.dcChkLst_DocUnNec = New DataColumn("ChkLst_DocUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DocUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_DocUnNec)
            'dcChkLst_ConvYes
            Me.dcChkLst_ConvYes = New DataColumn("ChkLst_ConvYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConvYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConvYes)
            'dcChkLst_ConvNo
            Me.dcChkLst_ConvNo = New DataColumn("ChkLst_ConvNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConvNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConvNo)
            'dcChkLst_ConvUnNec
            Me.dcChkLst_ConvUnNec = New DataColumn("ChkLst_ConvUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConvUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConvUnNec)
            'dcChkLst_AnagYes
            Me.dcChkLst_AnagYes = New DataColumn("ChkLst_AnagYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnagYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnagYes)
            'dcChkLst_AnagNo
            Me.dcChkLst_AnagNo = New DataColumn("ChkLst_AnagNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnagNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnagNo)
            'dcChkLst_AnagUnNec
            Me.dcChkLst_AnagUnNec = New DataColumn("ChkLst_AnagUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnagUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnagUnNec)
            'dcChkLst_RappYes
            Me.dcChkLst_RappYes = New DataColumn("ChkLst_RappYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RappYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RappYes)
            'dcChkLst_RappNo
            Me.dcChkLst_RappNo = New DataColumn("ChkLst_RappNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RappNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RappNo)
            'dcChkLst_RappUnNec
            Me.dcChkLst_RappUnNec = New DataColumn("ChkLst_RappUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RappUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_RappUnNec)
            'dcChkLst_AmmYes
            Me.dcChkLst_AmmYes = New DataColumn("ChkLst_AmmYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AmmYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_AmmYes)
            'dcChkLst_AmmNo
            Me.dcChkLst_AmmNo = New DataColumn("ChkLst_AmmNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AmmNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_AmmNo)
            'dcChkLst_AmmUnNec
            Me.dcChkLst_AmmUnNec = New DataColumn("ChkLst_AmmUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AmmUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_AmmUnNec)
            'dcChkLst_SociYes
            Me.dcChkLst_SociYes = New DataColumn("ChkLst_SociYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_SociYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_SociYes)
            'dcChkLst_SociNo
            Me.dcChkLst_SociNo = New DataColumn("ChkLst_SociNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_SociNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_SociNo)
            'dcChkLst_SociUnNec
            Me.dcChkLst_SociUnNec = New DataColumn("ChkLst_SociUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_SociUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_SociUnNec)
            'dcChkLst_PartYes
            Me.dcChkLst_PartYes = New DataColumn("ChkLst_PartYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PartYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_PartYes)
            'dcChkLst_PartNo
            Me.dcChkLst_PartNo = New DataColumn("ChkLst_PartNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PartNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_PartNo)
            'dcChkLst_PartUnNec
            Me.dcChkLst_PartUnNec = New DataColumn("ChkLst_PartUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PartUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_PartUnNec)
            'dcChkLst_TraDaF24Yes
            Me.dcChkLst_TraDaF24Yes = New DataColumn("ChkLst_TraDaF24Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraDaF24Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraDaF24Yes)
            'dcChkLst_TraDaF24No
            Me.dcChkLst_TraDaF24No = New DataColumn("ChkLst_TraDaF24No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraDaF24No.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraDaF24No)
            'dcChkLst_TraDaF24UnNec
            Me.dcChkLst_TraDaF24UnNec = New DataColumn("ChkLst_TraDaF24UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraDaF24UnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraDaF24UnNec)
            'dcChkLst_GetImmoYes
            Me.dcChkLst_GetImmoYes = New DataColumn("ChkLst_GetImmoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_GetImmoYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_GetImmoYes)
            'dcChkLst_GetImmoNo
            Me.dcChkLst_GetImmoNo = New DataColumn("ChkLst_GetImmoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_GetImmoNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_GetImmoNo)
            'dcChkLst_GetImmoUnNec
            Me.dcChkLst_GetImmoUnNec = New DataColumn("ChkLst_GetImmoUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_GetImmoUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_GetImmoUnNec)
            'dcChkLst_TraIvaYes
            Me.dcChkLst_TraIvaYes = New DataColumn("ChkLst_TraIvaYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraIvaYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraIvaYes)
            'dcChkLst_TraIvaNo
            Me.dcChkLst_TraIvaNo = New DataColumn("ChkLst_TraIvaNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraIvaNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraIvaNo)
            'dcChkLst_TraIvaUnNec
            Me.dcChkLst_TraIvaUnNec = New DataColumn("ChkLst_TraIvaUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraIvaUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraIvaUnNec)
            'dcChkLst_TraImpYes
            Me.dcChkLst_TraImpYes = New DataColumn("ChkLst_TraImpYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraImpYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraImpYes)
            'dcChkLst_TraImpNo
            Me.dcChkLst_TraImpNo = New DataColumn("ChkLst_TraImpNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraImpNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraImpNo)
            'dcChkLst_TraImpUnNec
            Me.dcChkLst_TraImpUnNec = New DataColumn("ChkLst_TraImpUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraImpUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraImpUnNec)
            'dcChkLst_TraBilYes
            Me.dcChkLst_TraBilYes = New DataColumn("ChkLst_TraBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraBilYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraBilYes)
            'dcChkLst_TraBilNo
            Me.dcChkLst_TraBilNo = New DataColumn("ChkLst_TraBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraBilNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraBilNo)
            'dcChkLst_TraBilUnNec
            Me.dcChkLst_TraBilUnNec = New DataColumn("ChkLst_TraBilUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraBilUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraBilUnNec)
            'dcChkLst_TraContYes
            Me.dcChkLst_TraContYes = New DataColumn("ChkLst_TraContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraContYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraContYes)
            'dcChkLst_TraContNo
            Me.dcChkLst_TraContNo = New DataColumn("ChkLst_TraContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraContNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraContNo)
            'dcChkLst_TraContUnNec
            Me.dcChkLst_TraContUnNec = New DataColumn("ChkLst_TraContUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraContUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraContUnNec)
            'dcChkLst_PagheYes
            Me.dcChkLst_PagheYes = New DataColumn("ChkLst_PagheYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PagheYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_PagheYes)
            'dcChkLst_PagheNo
            Me.dcChkLst_PagheNo = New DataColumn("ChkLst_PagheNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PagheNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_PagheNo)
            'dcChkLst_PagheUnNec
            Me.dcChkLst_PagheUnNec = New DataColumn("ChkLst_PagheUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PagheUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_PagheUnNec)
            'dcChkLst_QuaRFRGYes
            Me.dcChkLst_QuaRFRGYes = New DataColumn("ChkLst_QuaRFRGYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaRFRGYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaRFRGYes)
            'dcChkLst_QuaRFRGNo
            Me.dcChkLst_QuaRFRGNo = New DataColumn("ChkLst_QuaRFRGNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaRFRGNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaRFRGNo)
            'dcChkLst_QuaRFRGUnNec
            Me.dcChkLst_QuaRFRGUnNec = New DataColumn("ChkLst_QuaRFRGUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaRFRGUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaRFRGUnNec)
            'dcChkLst_ISAYes
            Me.dcChkLst_ISAYes = New DataColumn("ChkLst_ISAYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ISAYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ISAYes)
            'dcChkLst_ISANo
            Me.dcChkLst_ISANo = New DataColumn("ChkLst_ISANo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ISANo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ISANo)
            'dcChkLst_ISAUnNec
            Me.dcChkLst_ISAUnNec = New DataColumn("ChkLst_ISAUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ISAUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ISAUnNec)
            'dcChkLst_AnomYes
            Me.dcChkLst_AnomYes = New DataColumn("ChkLst_AnomYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnomYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnomYes)
            'dcChkLst_AnomNo
            Me.dcChkLst_AnomNo = New DataColumn("ChkLst_AnomNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnomNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnomNo)
            'dcChkLst_AnomUnNec
            Me.dcChkLst_AnomUnNec = New DataColumn("ChkLst_AnomUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnomUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnomUnNec)
            'dcChkLst_CompYes
            Me.dcChkLst_CompYes = New DataColumn("ChkLst_CompYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompYes)
            'dcChkLst_CompNo
            Me.dcChkLst_CompNo = New DataColumn("ChkLst_CompNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompNo)
            'dcChkLst_CompUnNec
            Me.dcChkLst_CompUnNec = New DataColumn("ChkLst_CompUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompUnNec)
            'dcChkLst_TraInF24Yes
            Me.dcChkLst_TraInF24Yes = New DataColumn("ChkLst_TraInF24Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraInF24Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraInF24Yes)
            'dcChkLst_TraInF24No
            Me.dcChkLst_TraInF24No = New DataColumn("ChkLst_TraInF24No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraInF24No.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraInF24No)
            'dcChkLst_TraInF24UnNec
            Me.dcChkLst_TraInF24UnNec = New DataColumn("ChkLst_TraInF24UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraInF24UnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraInF24UnNec)
            'dcChkLst_QuaVerYes
            Me.dcChkLst_QuaVerYes = New DataColumn("ChkLst_QuaVerYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaVerYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaVerYes)
            'dcChkLst_QuaVerNo
            Me.dcChkLst_QuaVerNo = New DataColumn("ChkLst_QuaVerNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaVerNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaVerNo)
            'dcChkLst_QuaVerUnNec
            Me.dcChkLst_QuaVerUnNec = New DataColumn("ChkLst_QuaVerUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaVerUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaVerUnNec)
            'dcChkLst_TraRH740Yes
            Me.dcChkLst_TraRH740Yes = New DataColumn("ChkLst_TraRH740Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraRH740Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraRH740Yes)
            'dcChkLst_TraRH740No
            Me.dcChkLst_TraRH740No = New DataColumn("ChkLst_TraRH740No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraRH740No.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraRH740No)
            'dcChkLst_TraRH740UnNec
            Me.dcChkLst_TraRH740UnNec = New DataColumn("ChkLst_TraRH740UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraRH740UnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraRH740UnNec)
            'dcChkLst_StRipUtYes
            Me.dcChkLst_StRipUtYes = New DataColumn("ChkLst_StRipUtYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_StRipUtYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_StRipUtYes)
            'dcChkLst_StRipUtNo
            Me.dcChkLst_StRipUtNo = New DataColumn("ChkLst_StRipUtNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_StRipUtNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_StRipUtNo)
            'dcChkLst_StRipUtUnNec
            Me.dcChkLst_StRipUtUnNec = New DataColumn("ChkLst_StRipUtUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_StRipUtUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_StRipUtUnNec)
            'dcChkLst_ImpTelYes
            Me.dcChkLst_ImpTelYes = New DataColumn("ChkLst_ImpTelYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTelYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTelYes)
            'dcChkLst_ImpTelNo
            Me.dcChkLst_ImpTelNo = New DataColumn("ChkLst_ImpTelNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTelNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTelNo)
            'dcChkLst_ImpTelUnNec
            Me.dcChkLst_ImpTelUnNec = New DataColumn("ChkLst_ImpTelUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTelUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTelUnNec)
            'dcChkLst_ImpTel_IYes
            Me.dcChkLst_ImpTel_IYes = New DataColumn("ChkLst_ImpTel_IYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTel_IYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTel_IYes)
            'dcChkLst_ImpTel_INo
            Me.dcChkLst_ImpTel_INo = New DataColumn("ChkLst_ImpTel_INo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTel_INo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTel_INo)
            'dcChkLst_ImpTel_IUnNec
            Me.dcChkLst_ImpTel_IUnNec = New DataColumn("ChkLst_ImpTel_IUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTel_IUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTel_IUnNec)
            'dcChkLst_LettSalYes
            Me.dcChkLst_LettSalYes = New DataColumn("ChkLst_LettSalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettSalYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettSalYes)
            'dcChkLst_LettSalNo
            Me.dcChkLst_LettSalNo = New DataColumn("ChkLst_LettSalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettSalNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettSalNo)
            'dcChkLst_LettSalUnNec
            Me.dcChkLst_LettSalUnNec = New DataColumn("ChkLst_LettSalUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettSalUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettSalUnNec)
            'dcChkLst_LettAccYes
            Me.dcChkLst_LettAccYes = New DataColumn("ChkLst_LettAccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettAccYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettAccYes)
            'dcChkLst_LettAccNo
            Me.dcChkLst_LettAccNo = New DataColumn("ChkLst_LettAccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettAccNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettAccNo)
            'dcChkLst_LettAccUnNec
            Me.dcChkLst_LettAccUnNec = New DataColumn("ChkLst_LettAccUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettAccUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettAccUnNec)
            'dcChkLst_AbLasYes
            Me.dcChkLst_AbLasYes = New DataColumn("ChkLst_AbLasYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AbLasYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_AbLasYes)
            'dcChkLst_AbLasNo
            Me.dcChkLst_AbLasNo = New DataColumn("ChkLst_AbLasNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AbLasNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_AbLasNo)
            'dcChkLst_AbLasUnNec
            Me.dcChkLst_AbLasUnNec = New DataColumn("ChkLst_AbLasUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AbLasUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_AbLasUnNec)
            'dcDatVarFornTmp
            Me.dcDatVarFornTmp = New DataColumn("DatVarFornTmp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarFornTmp and OraVarFornTmp come just before their FornTemp checklist triple,
            ' with widths 8 and 6.
            Me.dcDatVarFornTmp.MaxLength = 8
            Columns.Add(Me.dcDatVarFornTmp)
            'dcOraVarFornTmp
            Me.dcOraVarFornTmp = New DataColumn("OraVarFornTmp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarFornTmp.MaxLength = 6
            Columns.Add(Me.dcOraVarFornTmp)
            'dcChkLst_FornTempYes
            Me.dcChkLst_FornTempYes = New DataColumn("ChkLst_FornTempYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornTempYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornTempYes)
            'dcChkLst_FornTempNo
            Me.dcChkLst_FornTempNo = New DataColumn("ChkLst_FornTempNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornTempNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornTempNo)
            'dcChkLst_FornTempUnNec
            Me.dcChkLst_FornTempUnNec = New DataColumn("ChkLst_FornTempUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornTempUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornTempUnNec)
            'dcDatVarFTmp_IRP
            Me.dcDatVarFTmp_IRP = New DataColumn("DatVarFTmp_IRP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarFTmp_IRP and OraVarFTmp_IRP are the IRAP-side pair for the FTmp checklist
            ' triple that follows.
            Me.dcDatVarFTmp_IRP.MaxLength = 8
            Columns.Add(Me.dcDatVarFTmp_IRP)
            'dcOraVarFTmp_IRP
            Me.dcOraVarFTmp_IRP = New DataColumn("OraVarFTmp_IRP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarFTmp_IRP.MaxLength = 6
            Columns.Add(Me.dcOraVarFTmp_IRP)
            'dcChkLst_FTmp_IRPYes
            Me.dcChkLst_FTmp_IRPYes = New DataColumn("ChkLst_FTmp_IRPYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FTmp_IRPYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_FTmp_IRPYes)
            'dcChkLst_FTmp_IRPNo
            Me.dcChkLst_FTmp_IRPNo = New DataColumn("ChkLst_FTmp_IRPNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FTmp_IRPNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_FTmp_IRPNo)
            'dcChkLst_FTmp_IRPUnNec
            Me.dcChkLst_FTmp_IRPUnNec = New DataColumn("ChkLst_FTmp_IRPUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FTmp_IRPUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_FTmp_IRPUnNec)
            'dcChkLst_FornYes
            Me.dcChkLst_FornYes = New DataColumn("ChkLst_FornYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornYes)
            'dcChkLst_FornNo
            Me.dcChkLst_FornNo = New DataColumn("ChkLst_FornNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornNo)
            'dcChkLst_FornUnNec
            Me.dcChkLst_FornUnNec = New DataColumn("ChkLst_FornUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornUnNec)
            'dcChkLst_FornIRAPYes
            Me.dcChkLst_FornIRAPYes = New DataColumn("ChkLst_FornIRAPYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornIRAPYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornIRAPYes)
            'dcChkLst_FornIRAPNo
            Me.dcChkLst_FornIRAPNo = New DataColumn("ChkLst_FornIRAPNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornIRAPNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornIRAPNo)
            'dcChkLst_FornIRAPUnNec
            Me.dcChkLst_FornIRAPUnNec = New DataColumn("ChkLst_FornIRAPUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornIRAPUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornIRAPUnNec)
            'dcChkLst_Altro01Cod
            Me.dcChkLst_Altro01Cod = New DataColumn("ChkLst_Altro01Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' There are ten free checklist slots, Altro01 to Altro10. Each has a 3-character code,
            ' a description, and Yes and No columns, but no UnNec. Names carry two-digit numbers,
            ' so building a name from a counter needs the leading zero: slot 3 is
            ' ChkLst_Altro03Cod.
            Me.dcChkLst_Altro01Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro01Cod)
            'dcChkLst_Altro01Dex
            Me.dcChkLst_Altro01Dex = New DataColumn("ChkLst_Altro01Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Each Altro description holds at most 100 characters, the widest text column in this
            ' table.
            Me.dcChkLst_Altro01Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro01Dex)
            'dcChkLst_Altro01Yes
            Me.dcChkLst_Altro01Yes = New DataColumn("ChkLst_Altro01Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro01Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro01Yes)
            'dcChkLst_Altro01No
            Me.dcChkLst_Altro01No = New DataColumn("ChkLst_Altro01No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro01No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro01No)
            'dcChkLst_Altro02Cod
            Me.dcChkLst_Altro02Cod = New DataColumn("ChkLst_Altro02Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro02Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro02Cod)
            'dcChkLst_Altro02Dex
            Me.dcChkLst_Altro02Dex = New DataColumn("ChkLst_Altro02Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro02Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro02Dex)
            'dcChkLst_Altro02Yes
            Me.dcChkLst_Altro02Yes = New DataColumn("ChkLst_Altro02Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro02Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro02Yes)
            'dcChkLst_Altro02No
            Me.dcChkLst_Altro02No = New DataColumn("ChkLst_Altro02No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro02No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro02No)
            'dcChkLst_Altro03Cod
            Me.dcChkLst_Altro03Cod = New DataColumn("ChkLst_Altro03Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro03Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro03Cod)
            'dcChkLst_Altro03Dex
            Me.dcChkLst_Altro03Dex = New DataColumn("ChkLst_Altro03Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro03Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro03Dex)
            'dcChkLst_Altro03Yes
            Me.dcChkLst_Altro03Yes = New DataColumn("ChkLst_Altro03Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro03Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro03Yes)
            'dcChkLst_Altro03No
            Me.dcChkLst_Altro03No = New DataColumn("ChkLst_Altro03No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro03No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro03No)
            'dcChkLst_Altro04Cod
            Me.dcChkLst_Altro04Cod = New DataColumn("ChkLst_Altro04Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro04Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro04Cod)
            'dcChkLst_Altro04Dex
            Me.dcChkLst_Altro04Dex = New DataColumn("ChkLst_Altro04Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro04Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro04Dex)
            'dcChkLst_Altro04Yes
            Me.dcChkLst_Altro04Yes = New DataColumn("ChkLst_Altro04Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro04Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro04Yes)
            'dcChkLst_Altro04No
            Me.dcChkLst_Altro04No = New DataColumn("ChkLst_Altro04No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro04No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro04No)
            'dcChkLst_Altro05Cod
            Me.dcChkLst_Altro05Cod = New DataColumn("ChkLst_Altro05Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro05Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro05Cod)
            'dcChkLst_Altro05Dex
            Me.dcChkLst_Altro05Dex = New DataColumn("ChkLst_Altro05Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro05Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro05Dex)
            'dcChkLst_Altro05Yes
            Me.dcChkLst_Altro05Yes = New DataColumn("ChkLst_Altro05Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro05Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro05Yes)
            'dcChkLst_Altro05No
            Me.dcChkLst_Altro05No = New DataColumn("ChkLst_Altro05No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro05No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro05No)
            'dcChkLst_Altro06Cod
            Me.dcChkLst_Altro06Cod = New DataColumn("ChkLst_Altro06Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro06Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro06Cod)
            'dcChkLst_Altro06Dex
            Me.dcChkLst_Altro06Dex = New DataColumn("ChkLst_Altro06Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro06Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro06Dex)
            'dcChkLst_Altro06Yes
            Me.dcChkLst_Altro06Yes = New DataColumn("ChkLst_Altro06Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro06Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro06Yes)
            'dcChkLst_Altro06No
            Me.dcChkLst_Altro06No = New DataColumn("ChkLst_Altro06No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro06No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro06No)
            'dcChkLst_Altro07Cod
            Me.dcChkLst_Altro07Cod = New DataColumn("ChkLst_Altro07Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro07Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro07Cod)
            'dcChkLst_Altro07Dex
            Me.dcChkLst_Altro07Dex = New DataColumn("ChkLst_Altro07Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro07Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro07Dex)
            'dcChkLst_Altro07Yes
            Me.dcChkLst_Altro07Yes = New DataColumn("ChkLst_Altro07Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro07Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro07Yes)
            'dcChkLst_Altro07No
            Me.dcChkLst_Altro07No = New DataColumn("ChkLst_Altro07No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro07No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro07No)
            'dcChkLst_Altro08Cod
            Me.dcChkLst_Altro08Cod = New DataColumn("ChkLst_Altro08Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro08Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro08Cod)
            'dcChkLst_Altro08Dex
            Me.dcChkLst_Altro08Dex = New DataColumn("ChkLst_Altro08Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro08Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro08Dex)
            'dcChkLst_Altro08Yes
            Me.dcChkLst_Altro08Yes = New DataColumn("ChkLst_Altro08Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro08Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro08Yes)
            'dcChkLst_Altro08No
            Me.dcChkLst_Altro08No = New DataColumn("ChkLst_Altro08No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro08No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro08No)
            'dcChkLst_Altro09Cod
            Me.dcChkLst_Altro09Cod = New DataColumn("ChkLst_Altro09Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro09Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro09Cod)
            'dcChkLst_Altro09Dex
            Me.dcChkLst_Altro09Dex = New DataColumn("ChkLst_Altro09Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro09Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro09Dex)
            'dcChkLst_Altro09Yes
            Me.dcChkLst_Altro09Yes = New DataColumn("ChkLst_Altro09Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro09Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro09Yes)
            'dcChkLst_Altro09No
            Me.dcChkLst_Altro09No = New DataColumn("ChkLst_Altro09No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro09No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro09No)
            'dcChkLst_Altro10Cod
            Me.dcChkLst_Altro10Cod = New DataColumn("ChkLst_Altro10Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro10Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro10Cod)
            'dcChkLst_Altro10Dex
            Me.dcChkLst_Altro10Dex = New DataColumn("ChkLst_Altro10Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro10Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro10Dex)
            'dcChkLst_Altro10Yes
            Me.dcChkLst_Altro10Yes = New DataColumn("ChkLst_Altro10Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro10Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro10Yes)
            'dcChkLst_Altro10No
            Me.dcChkLst_Altro10No = New DataColumn("ChkLst_Altro10No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro10No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro10No)
            'dcProvConv
            Me.dcProvConv = New DataColumn("ProvConv", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' ProvConv is Int16.
            Columns.Add(Me.dcProvConv)
            'dcDatVarConv
            Me.dcDatVarConv = New DataColumn("DatVarConv", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarConv and OraVarConv form an 8 and 6 character pair, as do DatVarOmn and
            ' OraVarOmn after them.
            Me.dcDatVarConv.MaxLength = 8
            Columns.Add(Me.dcDatVarConv)
            'dcOraVarConv
            Me.dcOraVarConv = New DataColumn("OraVarConv", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarConv.MaxLength = 6
            Columns.Add(Me.dcOraVarConv)
            'dcDatVarOmn
            Me.dcDatVarOmn = New DataColumn("DatVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarOmn.MaxLength = 8
            Columns.Add(Me.dcDatVarOmn)
            'dcOraVarOmn
            Me.dcOraVarOmn = New DataColumn("OraVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarOmn.MaxLength = 6
            Columns.Add(Me.dcOraVarOmn)
            'dcVar_DataF24
            Me.dcVar_DataF24 = New DataColumn("Var_DataF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Var_DataF24 and Var_OraF24 follow the Var_ naming, unlike DatVarF24 and OraVarF24
            ' above. The two pairs are separate columns.
            Me.dcVar_DataF24.MaxLength = 8
            Columns.Add(Me.dcVar_DataF24)
            'dcVar_OraF24
            Me.dcVar_OraF24 = New DataColumn("Var_OraF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraF24.MaxLength = 6
            Columns.Add(Me.dcVar_OraF24)
            'dcNoTrasfDaF24
            Me.dcNoTrasfDaF24 = New DataColumn("NoTrasfDaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNoTrasfDaF24.MaxLength = 1
            ' NoTrasfDaF24 and TrasfDaF24Avvenuto are separate flags. Nothing in this table keeps
            ' them consistent with each other.
            Columns.Add(Me.dcNoTrasfDaF24)
            'dcTrasfDaF24Avvenuto
            Me.dcTrasfDaF24Avvenuto = New DataColumn("TrasfDaF24Avvenuto", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTrasfDaF24Avvenuto.MaxLength = 1
            Columns.Add(Me.dcTrasfDaF24Avvenuto)
            'dcDatVarTraIva
            Me.dcDatVarTraIva = New DataColumn("DatVarTraIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarTraIva, Var_DataImp, Var_DataBil, Var_DataContab, DatVarPaghe and
            ' DatVarTraRH740 each pair with a 6-character time column. Their naming switches
            ' between the DatVar and Var_Data patterns.
            Me.dcDatVarTraIva.MaxLength = 8
            Columns.Add(Me.dcDatVarTraIva)
            'dcOraVarTraIva
            Me.dcOraVarTraIva = New DataColumn("OraVarTraIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarTraIva.MaxLength = 6
            Columns.Add(Me.dcOraVarTraIva)
            'dcVar_DataImp
            Me.dcVar_DataImp = New DataColumn("Var_DataImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataImp.MaxLength = 8
            Columns.Add(Me.dcVar_DataImp)
            'dcVar_OraImp
            Me.dcVar_OraImp = New DataColumn("Var_OraImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraImp.MaxLength = 6
            Columns.Add(Me.dcVar_OraImp)
            'dcVar_DataBil
            Me.dcVar_DataBil = New DataColumn("Var_DataBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataBil.MaxLength = 8
            Columns.Add(Me.dcVar_DataBil)
            'dcVar_OraBil
            Me.dcVar_OraBil = New DataColumn("Var_OraBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraBil.MaxLength = 6
            Columns.Add(Me.dcVar_OraBil)
            'dcVar_DataContab
            Me.dcVar_DataContab = New DataColumn("Var_DataContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataContab.MaxLength = 8
            Columns.Add(Me.dcVar_DataContab)
            'dcVar_OraContab
            Me.dcVar_OraContab = New DataColumn("Var_OraContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraContab.MaxLength = 6
            Columns.Add(Me.dcVar_OraContab)
            'dcDatVarPaghe
            Me.dcDatVarPaghe = New DataColumn("DatVarPaghe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarPaghe.MaxLength = 8
            Columns.Add(Me.dcDatVarPaghe)
            'dcOraVarPaghe
            Me.dcOraVarPaghe = New DataColumn("OraVarPaghe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarPaghe.MaxLength = 6
            Columns.Add(Me.dcOraVarPaghe)
            'dcDatVarTraRH740
            Me.dcDatVarTraRH740 = New DataColumn("DatVarTraRH740", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarTraRH740.MaxLength = 8
            Columns.Add(Me.dcDatVarTraRH740)
            'dcOraVarTraRH740
            Me.dcOraVarTraRH740 = New DataColumn("OraVarTraRH740", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarTraRH740.MaxLength = 6
            Columns.Add(Me.dcOraVarTraRH740)
            'dcPeriodoUtDal
            Me.dcPeriodoUtDal = New DataColumn("PeriodoUtDal", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoUtDal.MaxLength = 6
            ' PeriodoUtDal and PeriodoUtAl hold at most 6 characters each, narrower than the
            ' 8-character date columns.
            Columns.Add(Me.dcPeriodoUtDal)
            'dcPeriodoUtAl
            Me.dcPeriodoUtAl = New DataColumn("PeriodoUtAl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoUtAl.MaxLength = 6
            Columns.Add(Me.dcPeriodoUtAl)
            'dcConsideraVersato
            Me.dcConsideraVersato = New DataColumn("ConsideraVersato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' ConsideraVersato is Int16.
            Columns.Add(Me.dcConsideraVersato)
            'dcAssenzaStudiCompF
            Me.dcAssenzaStudiCompF = New DataColumn("AssenzaStudiCompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAssenzaStudiCompF.MaxLength = 1
            ' AssenzaStudiCompF and AssenzaStudiCompG are distinct from NoStudiCompF and
            ' NoStudiCompG, added much further down in the order G, then F.
            Columns.Add(Me.dcAssenzaStudiCompF)
            'dcAssenzaStudiCompG
            Me.dcAssenzaStudiCompG = New DataColumn("AssenzaStudiCompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAssenzaStudiCompG.MaxLength = 1
            Columns.Add(Me.dcAssenzaStudiCompG)
            'dcInvioAltreCom
            Me.dcInvioAltreCom = New DataColumn("InvioAltreCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcInvioAltreCom.MaxLength = 1
            ' InvioAltreCom and RicezAltreCom are the non-IRAP twins of the _IRAP pair added much
            ' higher up.
            Columns.Add(Me.dcInvioAltreCom)
            'dcRicezAltreCom
            Me.dcRicezAltreCom = New DataColumn("RicezAltreCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicezAltreCom.MaxLength = 1
            Columns.Add(Me.dcRicezAltreCom)
            'dcChkLst_TraImpCalc
            Me.dcChkLst_TraImpCalc = New DataColumn("ChkLst_TraImpCalc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' ChkLst_TraImpCalc is Int16, unlike the one-character checklist columns around it.
            Columns.Add(Me.dcChkLst_TraImpCalc)
            'dcCodFisInt
            Me.dcCodFisInt = New DataColumn("CodFisInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisInt.MaxLength = 16
            ' CodFisInt holds at most 16 characters.
            Columns.Add(Me.dcCodFisInt)
            'dcCognomeInt
            Me.dcCognomeInt = New DataColumn("CognomeInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognomeInt.MaxLength = 60
            ' CognomeInt holds up to 60 characters and NomeInt up to 20. Longer names are rejected
            ' when set, not shortened.
            Columns.Add(Me.dcCognomeInt)
            'dcNomeInt
            Me.dcNomeInt = New DataColumn("NomeInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeInt.MaxLength = 20
            Columns.Add(Me.dcNomeInt)
            'dcFirmaInt
            Me.dcFirmaInt = New DataColumn("FirmaInt", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' FirmaInt is Int16, not a one-character flag.
            Columns.Add(Me.dcFirmaInt)
            'dcTitoloInt
            Me.dcTitoloInt = New DataColumn("TitoloInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTitoloInt.MaxLength = 8
            ' TitoloInt holds at most 8 characters.
            Columns.Add(Me.dcTitoloInt)
            'dcCodFisInt_IRAP
            Me.dcCodFisInt_IRAP = New DataColumn("CodFisInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisInt_IRAP.MaxLength = 16
            ' The IRAP intermediary columns use the same widths and types as the ones above: 16,
            ' 60 and 20 characters, Int16, then 8 characters.
            Columns.Add(Me.dcCodFisInt_IRAP)
            'dcCognomeInt_IRAP
            Me.dcCognomeInt_IRAP = New DataColumn("CognomeInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognomeInt_IRAP.MaxLength = 60
            Columns.Add(Me.dcCognomeInt_IRAP)
            'dcNomeInt_IRAP
            Me.dcNomeInt_IRAP = New DataColumn("NomeInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeInt_IRAP.MaxLength = 20
            Columns.Add(Me.dcNomeInt_IRAP)
            'dcFirmaInt_IRAP
            Me.dcFirmaInt_IRAP = New DataColumn("FirmaInt_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcFirmaInt_IRAP)
            'dcTitoloInt_IRAP
            Me.dcTitoloInt_IRAP = New DataColumn("TitoloInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTitoloInt_IRAP.MaxLength = 8
            Columns.Add(Me.dcTitoloInt_IRAP)
            'dcNumS_StartUp
            Me.dcNumS_StartUp = New DataColumn("NumS_StartUp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS_StartUp, NumS_ZFU and NumS_ZES are Int16 counts added apart from the other
            ' NumS_ columns.
            Columns.Add(Me.dcNumS_StartUp)
            'dcNumS_ZFU
            Me.dcNumS_ZFU = New DataColumn("NumS_ZFU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_ZFU)
            'dcNumS_ZES
            Me.dcNumS_ZES = New DataColumn("NumS_ZES", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_ZES)
            'dcImpTelem
            Me.dcImpTelem = New DataColumn("ImpTelem", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcImpTelem.MaxLength = 1
            ' ImpTelem holds a single character.
            Columns.Add(Me.dcImpTelem)
            'dcDichStudiChiusa
            Me.dcDichStudiChiusa = New DataColumn("DichStudiChiusa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichStudiChiusa.MaxLength = 1
            ' DichStudiChiusa, DichStudiAnamalia and DichStudiStampata are independent
            ' single-character flags.
            Columns.Add(Me.dcDichStudiChiusa)
            'dcDichStudiAnamalia
            Me.dcDichStudiAnamalia = New DataColumn("DichStudiAnamalia", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichStudiAnamalia.MaxLength = 1
            Columns.Add(Me.dcDichStudiAnamalia)
            'dcDichStudiStampata
            Me.dcDichStudiStampata = New DataColumn("DichStudiStampata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichStudiStampata.MaxLength = 1
            Columns.Add(Me.dcDichStudiStampata)
            'dcOld_CompTR
            Me.dcOld_CompTR = New DataColumn("Old_CompTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompTR.MaxLength = 1
            ' Old_CompTR is added here, far from the rest of the Old_Comp columns. Bridator ordinal
            ' does not follow Old_CompH, so look it up by name.
            Columns.Add(Me.dcOld_CompTR)
            'dcCalcolo_FRedditi
            Me.dcCalcolo_FRedditi = New DataColumn("Calcolo_FRedditi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Calcolo_FRedditi and Calcolo_FIrap are Int16.
            Columns.Add(Me.dcCalcolo_FRedditi)
            'dcCalcolo_FIrap
            Me.dcCalcolo_FIrap = New DataColumn("Calcolo_FIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcCalcolo_FIrap)
            'dcNumOPSezI
            Me.dcNumOPSezI = New DataColumn("NumOPSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumOPSezI is separate from NumOP.
            Columns.Add(Me.dcNumOPSezI)
            'dcStaSoloCol
            Me.dcStaSoloCol = New DataColumn("StaSoloCol", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' StaSoloCol is Int16.
            Columns.Add(Me.dcStaSoloCol)
            'dcDicCompilata
            Me.dcDicCompilata = New DataColumn("DicCompilata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDicCompilata.MaxLength = 1
            ' DicCompilata and DicCompilata_Irap are separate single-character flags.
            Columns.Add(Me.dcDicCompilata)
            'dcDicCompilata_Irap
            Me.dcDicCompilata_Irap = New DataColumn("DicCompilata_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDicCompilata_Irap.MaxLength = 1
            Columns.Add(Me.dcDicCompilata_Irap)
            'dcDatPresDichIntRed
            Me.dcDatPresDichIntRed = New DataColumn("DatPresDichIntRed", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatPresDichIntRed.MaxLength = 8
            ' DatPresDichIntRed holds at most 8 characters.
            Columns.Add(Me.dcDatPresDichIntRed)
            'dcStabOrg
            Me.dcStabOrg = New DataColumn("StabOrg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcStabOrg.MaxLength = 1
            ' StabOrg holds a single character.
            Columns.Add(Me.dcStabOrg)
            'dcNumModSocAgr
            Me.dcNumModSocAgr = New DataColumn("NumModSocAgr", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumModSocAgr is Int16.
            Columns.Add(Me.dcNumModSocAgr)
            'dcNumIns_RH
            Me.dcNumIns_RH = New DataColumn("NumIns_RH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' NumIns_RH and NumIns_RL are Int64, like the other NumIns columns.
            Columns.Add(Me.dcNumIns_RH)
            'dcNumIns_RL
            Me.dcNumIns_RL = New DataColumn("NumIns_RL", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RL)
            'dcNumIns_RMSezI
            Me.dcNumIns_RMSezI = New DataColumn("NumIns_RMSezI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' NumIns_RMSezI to NumIns_RMSezVII include VI, which the Int16 NumMSez counts do not.
            Columns.Add(Me.dcNumIns_RMSezI)
            'dcNumIns_RMSezII
            Me.dcNumIns_RMSezII = New DataColumn("NumIns_RMSezII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezII)
            'dcNumIns_RMSezIII
            Me.dcNumIns_RMSezIII = New DataColumn("NumIns_RMSezIII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezIII)
            'dcNumIns_RMSezIV
            Me.dcNumIns_RMSezIV = New DataColumn("NumIns_RMSezIV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezIV)
            'dcNumIns_RMSezV
            Me.dcNumIns_RMSezV = New DataColumn("NumIns_RMSezV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezV)
            'dcNumIns_RMSezVI
            Me.dcNumIns_RMSezVI = New DataColumn("NumIns_RMSezVI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezVI)
            'dcNumIns_RMSezVII
            Me.dcNumIns_RMSezVII = New DataColumn("NumIns_RMSezVII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezVII)
            'dcNumX
            Me.dcNumX = New DataColumn("NumX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumX, NumRighiXSezII and NumRighiXSezIV are Int16 counts.
            Columns.Add(Me.dcNumX)
            'dcNumRighiXSezII
            Me.dcNumRighiXSezII = New DataColumn("NumRighiXSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumRighiXSezII)
            'dcNumRighiXSezIV
            Me.dcNumRighiXSezIV = New DataColumn("NumRighiXSezIV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumRighiXSezIV)
            'dcInfedele
            Me.dcInfedele = New DataColumn("Infedele", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Infedele and Infedele_Irap are Int16.
            Columns.Add(Me.dcInfedele)
            'dcInfedele_Irap
            Me.dcInfedele_Irap = New DataColumn("Infedele_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcInfedele_Irap)
            'dcCollegamentoStudi
            Me.dcCollegamentoStudi = New DataColumn("CollegamentoStudi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCollegamentoStudi.MaxLength = 1
            ' CollegamentoStudi holds a single character.
            Columns.Add(Me.dcCollegamentoStudi)
            'dcNumRighiRACont
            Me.dcNumRighiRACont = New DataColumn("NumRighiRACont", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumRighiRACont and NumRighiRBCont are Int16.
            Columns.Add(Me.dcNumRighiRACont)
            'dcNumRighiRBCont
            Me.dcNumRighiRBCont = New DataColumn("NumRighiRBCont", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumRighiRBCont)
            'dcStatoMessaggiRedd
            Me.dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' StatoMessaggiRedd and StatoMessaggiIrap are Int16. A further run of StatoMessaggi
            ' columns comes much further down.
            Columns.Add(Me.dcStatoMessaggiRedd)
            'dcStatoMessaggiIrap
            Me.dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiIrap)
            'dcRichDirCam
            Me.dcRichDirCam = New DataColumn("RichDirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichDirCam.MaxLength = 1
            ' RichDirCam, CompDirCam and Old_DirCam form one set. The old-value column is named
            ' Old_DirCam, without the Comp used by the other Old_ columns.
            Columns.Add(Me.dcRichDirCam)
            'dcCompDirCam
            Me.dcCompDirCam = New DataColumn("CompDirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompDirCam.MaxLength = 1
            Columns.Add(Me.dcCompDirCam)
            'dcOld_DirCam
            Me.dcOld_DirCam = New DataColumn("Old_DirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_DirCam.MaxLength = 1
            Columns.Add(Me.dcOld_DirCam)
            'dcChkLst_LibriContYes
            Me.dcChkLst_LibriContYes = New DataColumn("ChkLst_LibriContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' From LibriCont onward the checklist items have only Yes and No columns, with no
            ' UnNec. Code that treats every item as a triple finds no third column for these.
            Me.dcChkLst_LibriContYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibriContYes)
            'dcChkLst_LibriContNo
            Me.dcChkLst_LibriContNo = New DataColumn("ChkLst_LibriContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibriContNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibriContNo)
            'dcChkLst_LibroGiorYes
            Me.dcChkLst_LibroGiorYes = New DataColumn("ChkLst_LibroGiorYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibroGiorYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibroGiorYes)
            'dcChkLst_LibroGiorNo
            Me.dcChkLst_LibroGiorNo = New DataColumn("ChkLst_LibroGiorNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibroGiorNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibroGiorNo)
            'dcChkLst_RegBeniYes
            Me.dcChkLst_RegBeniYes = New DataColumn("ChkLst_RegBeniYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RegBeniYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RegBeniYes)
            'dcChkLst_RegBeniNo
            Me.dcChkLst_RegBeniNo = New DataColumn("ChkLst_RegBeniNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RegBeniNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RegBeniNo)
            'dcChkLst_LibroInveYes
            Me.dcChkLst_LibroInveYes = New DataColumn("ChkLst_LibroInveYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibroInveYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibroInveYes)
            'dcChkLst_LibroInveNo
            Me.dcChkLst_LibroInveNo = New DataColumn("ChkLst_LibroInveNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibroInveNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibroInveNo)
            'dcChkLst_ScritContYes
            Me.dcChkLst_ScritContYes = New DataColumn("ChkLst_ScritContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ScritContYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ScritContYes)
            'dcChkLst_ScritContNo
            Me.dcChkLst_ScritContNo = New DataColumn("ChkLst_ScritContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ScritContNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ScritContNo)
            'dcChkLst_RegScrittYes
            Me.dcChkLst_RegScrittYes = New DataColumn("ChkLst_RegScrittYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RegScrittYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RegScrittYes)
            'dcChkLst_RegScrittNo
            Me.dcChkLst_RegScrittNo = New DataColumn("ChkLst_RegScrittNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RegScrittNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RegScrittNo)
            'dcChkLst_DepBilYes
            Me.dcChkLst_DepBilYes = New DataColumn("ChkLst_DepBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DepBilYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_DepBilYes)
            'dcChkLst_DepBilNo
            Me.dcChkLst_DepBilNo = New DataColumn("ChkLst_DepBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DepBilNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_DepBilNo)
            'dcChkLst_UtileRFYes
            Me.dcChkLst_UtileRFYes = New DataColumn("ChkLst_UtileRFYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_UtileRFYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_UtileRFYes)
            'dcChkLst_UtileRFNo
            Me.dcChkLst_UtileRFNo = New DataColumn("ChkLst_UtileRFNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_UtileRFNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_UtileRFNo)
            'dcChkLst_RettFiscFYes
            Me.dcChkLst_RettFiscFYes = New DataColumn("ChkLst_RettFiscFYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RettFiscFYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RettFiscFYes)
            'dcChkLst_RettFiscFNo
            Me.dcChkLst_RettFiscFNo = New DataColumn("ChkLst_RettFiscFNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RettFiscFNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RettFiscFNo)
            'dcChkLst_RettFiscGYes
            Me.dcChkLst_RettFiscGYes = New DataColumn("ChkLst_RettFiscGYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RettFiscGYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RettFiscGYes)
            'dcChkLst_RettFiscGNo
            Me.dcChkLst_RettFiscGNo = New DataColumn("ChkLst_RettFiscGNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RettFiscGNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RettFiscGNo)
            'dcChkLst_CredEmergYes
            Me.dcChkLst_CredEmergYes = New DataColumn("ChkLst_CredEmergYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CredEmergYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_CredEmergYes)
            'dcChkLst_CredEmergNo
            Me.dcChkLst_CredEmergNo = New DataColumn("ChkLst_CredEmergNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CredEmergNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_CredEmergNo)
            'dcChkLst_CompAnnoYes
            Me.dcChkLst_CompAnnoYes = New DataColumn("ChkLst_CompAnnoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompAnnoYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompAnnoYes)
            'dcChkLst_CompAnnoNo
            Me.dcChkLst_CompAnnoNo = New DataColumn("ChkLst_CompAnnoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompAnnoNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompAnnoNo)
            'dcChkLst_ConF24SalYes
            Me.dcChkLst_ConF24SalYes = New DataColumn("ChkLst_ConF24SalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConF24SalYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConF24SalYes)
            'dcChkLst_ConF24SalNo
            Me.dcChkLst_ConF24SalNo = New DataColumn("ChkLst_ConF24SalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConF24SalNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConF24SalNo)
            'dcChkLst_ConF24AccYes
            Me.dcChkLst_ConF24AccYes = New DataColumn("ChkLst_ConF24AccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConF24AccYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConF24AccYes)
            'dcChkLst_ConF24AccNo
            Me.dcChkLst_ConF24AccNo = New DataColumn("ChkLst_ConF24AccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConF24AccNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConF24AccNo)
            'dcChkLst_RitenSubYes
            Me.dcChkLst_RitenSubYes = New DataColumn("ChkLst_RitenSubYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RitenSubYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RitenSubYes)
            'dcChkLst_RitenSubNo
            Me.dcChkLst_RitenSubNo = New DataColumn("ChkLst_RitenSubNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RitenSubNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RitenSubNo)
            'dcChkLst_CreImpIndYes
            Me.dcChkLst_CreImpIndYes = New DataColumn("ChkLst_CreImpIndYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CreImpIndYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_CreImpIndYes)
            'dcChkLst_CreImpIndNo
            Me.dcChkLst_CreImpIndNo = New DataColumn("ChkLst_CreImpIndNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CreImpIndNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_CreImpIndNo)
            'dcChkLst_PerdPregYes
            Me.dcChkLst_PerdPregYes = New DataColumn("ChkLst_PerdPregYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PerdPregYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_PerdPregYes)
            'dcChkLst_PerdPregNo
            Me.dcChkLst_PerdPregNo = New DataColumn("ChkLst_PerdPregNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PerdPregNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_PerdPregNo)
            'dcChkLst_UtiPerPreYes
            Me.dcChkLst_UtiPerPreYes = New DataColumn("ChkLst_UtiPerPreYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_UtiPerPreYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_UtiPerPreYes)
            'dcChkLst_UtiPerPreNo
            Me.dcChkLst_UtiPerPreNo = New DataColumn("ChkLst_UtiPerPreNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_UtiPerPreNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_UtiPerPreNo)
            'dcChkLst_ContrPosYes
            Me.dcChkLst_ContrPosYes = New DataColumn("ChkLst_ContrPosYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ContrPosYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ContrPosYes)
            'dcChkLst_ContrPosNo
            Me.dcChkLst_ContrPosNo = New DataColumn("ChkLst_ContrPosNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ContrPosNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ContrPosNo)
            'dcChkLst_VistoConYes
            Me.dcChkLst_VistoConYes = New DataColumn("ChkLst_VistoConYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_VistoConYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_VistoConYes)
            'dcChkLst_VistoConNo
            Me.dcChkLst_VistoConNo = New DataColumn("ChkLst_VistoConNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_VistoConNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_VistoConNo)
            'dcDatChkLst_Redd
            Me.dcDatChkLst_Redd = New DataColumn("DatChkLst_Redd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatChkLst_Redd.MaxLength = 8
            ' DatChkLst_Redd holds at most 8 characters.
            Columns.Add(Me.dcDatChkLst_Redd)
            'dcChkLstI_LibriContYes
            Me.dcChkLstI_LibriContYes = New DataColumn("ChkLstI_LibriContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The ChkLstI_ columns follow the ChkLst_ Yes/No items above, but the set is not a
            ' one-to-one copy. They add BilIrap, DedIrap and RettFiscI, and have no UtileRF,
            ' RettFiscF, RettFiscG, RitenSub, CreImpInd, PerdPreg or UtiPerPre.
            Me.dcChkLstI_LibriContYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibriContYes)
            'dcChkLstI_LibriContNo
            Me.dcChkLstI_LibriContNo = New DataColumn("ChkLstI_LibriContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibriContNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibriContNo)
            'dcChkLstI_LibroGiorYes
            Me.dcChkLstI_LibroGiorYes = New DataColumn("ChkLstI_LibroGiorYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibroGiorYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibroGiorYes)
            'dcChkLstI_LibroGiorNo
            Me.dcChkLstI_LibroGiorNo = New DataColumn("ChkLstI_LibroGiorNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibroGiorNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibroGiorNo)
            'dcChkLstI_RegBeniYes
            Me.dcChkLstI_RegBeniYes = New DataColumn("ChkLstI_RegBeniYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RegBeniYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RegBeniYes)
            'dcChkLstI_RegBeniNo
            Me.dcChkLstI_RegBeniNo = New DataColumn("ChkLstI_RegBeniNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RegBeniNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RegBeniNo)
            'dcChkLstI_LibroInveYes
            Me.dcChkLstI_LibroInveYes = New DataColumn("ChkLstI_LibroInveYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibroInveYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibroInveYes)
            'dcChkLstI_LibroInveNo
            Me.dcChkLstI_LibroInveNo = New DataColumn("ChkLstI_LibroInveNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibroInveNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibroInveNo)
            'dcChkLstI_ScritContYes
            Me.dcChkLstI_ScritContYes = New DataColumn("ChkLstI_ScritContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ScritContYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ScritContYes)
            'dcChkLstI_ScritContNo
            Me.dcChkLstI_ScritContNo = New DataColumn("ChkLstI_ScritContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ScritContNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ScritContNo)
            'dcChkLstI_RegScrittYes
            Me.dcChkLstI_RegScrittYes = New DataColumn("ChkLstI_RegScrittYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RegScrittYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RegScrittYes)
            'dcChkLstI_RegScrittNo
            Me.dcChkLstI_RegScrittNo = New DataColumn("ChkLstI_RegScrittNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RegScrittNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RegScrittNo)
            'dcChkLstI_DepBilYes
            Me.dcChkLstI_DepBilYes = New DataColumn("ChkLstI_DepBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_DepBilYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_DepBilYes)
            'dcChkLstI_DepBilNo
            Me.dcChkLstI_DepBilNo = New DataColumn("ChkLstI_DepBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_DepBilNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_DepBilNo)
            'dcChkLstI_BilIrapYes
            Me.dcChkLstI_BilIrapYes = New DataColumn("ChkLstI_BilIrapYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_BilIrapYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_BilIrapYes)
            'dcChkLstI_BilIrapNo
            Me.dcChkLstI_BilIrapNo = New DataColumn("ChkLstI_BilIrapNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_BilIrapNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_BilIrapNo)
            'dcChkLstI_DedIrapYes
            Me.dcChkLstI_DedIrapYes = New DataColumn("ChkLstI_DedIrapYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_DedIrapYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_DedIrapYes)
            'dcChkLstI_DedIrapNo
            Me.dcChkLstI_DedIrapNo = New DataColumn("ChkLstI_DedIrapNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_DedIrapNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_DedIrapNo)
            'dcChkLstI_RettFiscIYes
            Me.dcChkLstI_RettFiscIYes = New DataColumn("ChkLstI_RettFiscIYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RettFiscIYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RettFiscIYes)
            'dcChkLstI_RettFiscINo
            Me.dcChkLstI_RettFiscINo = New DataColumn("ChkLstI_RettFiscINo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RettFiscINo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RettFiscINo)
            'dcChkLstI_CredEmergYes
            Me.dcChkLstI_CredEmergYes = New DataColumn("ChkLstI_CredEmergYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_CredEmergYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_CredEmergYes)
            'dcChkLstI_CredEmergNo
            Me.dcChkLstI_CredEmergNo = New DataColumn("ChkLstI_CredEmergNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_CredEmergNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_CredEmergNo)
            'dcChkLstI_CompAnnoYes
            Me.dcChkLstI_CompAnnoYes = New DataColumn("ChkLstI_CompAnnoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_CompAnnoYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_CompAnnoYes)
            'dcChkLstI_CompAnnoNo
            Me.dcChkLstI_CompAnnoNo = New DataColumn("ChkLstI_CompAnnoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_CompAnnoNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_CompAnnoNo)
            'dcChkLstI_ConF24SalYes
            Me.dcChkLstI_ConF24SalYes = New DataColumn("ChkLstI_ConF24SalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ConF24SalYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ConF24SalYes)
            'dcChkLstI_ConF24SalNo
            Me.dcChkLstI_ConF24SalNo = New DataColumn("ChkLstI_ConF24SalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ConF24SalNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ConF24SalNo)
            'dcChkLstI_ConF24AccYes
            Me.dcChkLstI_ConF24AccYes = New DataColumn("ChkLstI_ConF24AccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ConF24AccYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ConF24AccYes)
            'dcChkLstI_ConF24AccNo
            Me.dcChkLstI_ConF24AccNo = New DataColumn("ChkLstI_ConF24AccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ConF24AccNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ConF24AccNo)
            'dcChkLstI_ContrPosYes
            Me.dcChkLstI_ContrPosYes = New DataColumn("ChkLstI_ContrPosYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ContrPosYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ContrPosYes)
            'dcChkLstI_ContrPosNo
            Me.dcChkLstI_ContrPosNo = New DataColumn("ChkLstI_ContrPosNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ContrPosNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ContrPosNo)
            'dcChkLstI_VistoConYes
            Me.dcChkLstI_VistoConYes = New DataColumn("ChkLstI_VistoConYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_VistoConYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_VistoConYes)
            'dcChkLstI_VistoConNo
            Me.dcChkLstI_VistoConNo = New DataColumn("ChkLstI_VistoConNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_VistoConNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_VistoConNo)
            'dcDatChkLst_Irap
            Me.dcDatChkLst_Irap = New DataColumn("DatChkLst_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatChkLst_Irap.MaxLength = 8
            ' DatChkLst_Irap holds at most 8 characters, matching DatChkLst_Redd.
            Columns.Add(Me.dcDatChkLst_Irap)
            'dcNoStudiCompG
            Me.dcNoStudiCompG = New DataColumn("NoStudiCompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNoStudiCompG.MaxLength = 1
            ' NoStudiCompG is added before NoStudiCompF.
            Columns.Add(Me.dcNoStudiCompG)
            'dcNoStudiCompF
            Me.dcNoStudiCompF = New DataColumn("NoStudiCompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNoStudiCompF.MaxLength = 1
            Columns.Add(Me.dcNoStudiCompF)
            'dcOld_CompDI
            Me.dcOld_CompDI = New DataColumn("Old_CompDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompDI.MaxLength = 1
            ' Old_CompDI and Old_CompVO are added here, away from the other Old_Comp columns.
            Columns.Add(Me.dcOld_CompDI)
            'dcOld_CompVO
            Me.dcOld_CompVO = New DataColumn("Old_CompVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompVO.MaxLength = 1
            Columns.Add(Me.dcOld_CompVO)
            'dcProspVerifica
            Me.dcProspVerifica = New DataColumn("ProspVerifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProspVerifica.MaxLength = 1
            ' ProspVerifica, LasRiep and FromPCH4 are single characters.
            Columns.Add(Me.dcProspVerifica)
            'dcLasRiep
            Me.dcLasRiep = New DataColumn("LasRiep", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasRiep.MaxLength = 1
            Columns.Add(Me.dcLasRiep)
            'dcFromPCH4
            Me.dcFromPCH4 = New DataColumn("FromPCH4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFromPCH4.MaxLength = 1
            Columns.Add(Me.dcFromPCH4)
            'dcPresTardiva
            Me.dcPresTardiva = New DataColumn("PresTardiva", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' PresTardiva and PresTardiva_Irap are Int16.
            Columns.Add(Me.dcPresTardiva)
            'dcPresTardiva_Irap
            Me.dcPresTardiva_Irap = New DataColumn("PresTardiva_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcPresTardiva_Irap)
            'dcDatVarRXdaF24
            Me.dcDatVarRXdaF24 = New DataColumn("DatVarRXdaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarRXdaF24.MaxLength = 8
            ' DatVarRXdaF24 and OraVarRXdaF24 form an 8 and 6 character pair.
            Columns.Add(Me.dcDatVarRXdaF24)
            'dcOraVarRXdaF24
            Me.dcOraVarRXdaF24 = New DataColumn("OraVarRXdaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarRXdaF24.MaxLength = 6
            Columns.Add(Me.dcOraVarRXdaF24)
            'dcNumS_RighiS45
            Me.dcNumS_RighiS45 = New DataColumn("NumS_RighiS45", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS_RighiS45 is separate from NumS_RighiS45c15, added much further down.
            Columns.Add(Me.dcNumS_RighiS45)
            'dcFlagEsoneroVistoConf
            Me.dcFlagEsoneroVistoConf = New DataColumn("FlagEsoneroVistoConf", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' FlagEsoneroVistoConf is Int16, while EsoneroVistoConf higher up is a one-character
            ' string. They are separate columns of different types, and one value cannot be copied
            ' into the other without conversion.
            Columns.Add(Me.dcFlagEsoneroVistoConf)
            'dcStatoMessaggiIMP
            Me.dcStatoMessaggiIMP = New DataColumn("StatoMessaggiIMP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Each StatoMessaggi column from here is an Int16 for one section. They all start as
            ' DBNull on a new row.
            Columns.Add(Me.dcStatoMessaggiIMP)
            'dcStatoMessaggiANA
            Me.dcStatoMessaggiANA = New DataColumn("StatoMessaggiANA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiANA)
            'dcStatoMessaggiAC
            Me.dcStatoMessaggiAC = New DataColumn("StatoMessaggiAC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiAC)
            'dcStatoMessaggiSOCNOOP
            Me.dcStatoMessaggiSOCNOOP = New DataColumn("StatoMessaggiSOCNOOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiSOCNOOP)
            'dcStatoMessaggiRN
            Me.dcStatoMessaggiRN = New DataColumn("StatoMessaggiRN", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRN)
            'dcStatoMessaggiRE
            Me.dcStatoMessaggiRE = New DataColumn("StatoMessaggiRE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRE)
            'dcStatoMessaggiRF
            Me.dcStatoMessaggiRF = New DataColumn("StatoMessaggiRF", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRF)
            'dcStatoMessaggiRG
            Me.dcStatoMessaggiRG = New DataColumn("StatoMessaggiRG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRG)
            'dcStatoMessaggiRJ
            Me.dcStatoMessaggiRJ = New DataColumn("StatoMessaggiRJ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRJ)
            'dcStatoMessaggiRU
            Me.dcStatoMessaggiRU = New DataColumn("StatoMessaggiRU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRU)
            'dcStatoMessaggiRQ
            Me.dcStatoMessaggiRQ = New DataColumn("StatoMessaggiRQ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRQ)
            'dcStatoMessaggiRA
            Me.dcStatoMessaggiRA = New DataColumn("StatoMessaggiRA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRA)
            'dcStatoMessaggiRB
            Me.dcStatoMessaggiRB = New DataColumn("StatoMessaggiRB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRB)
            'dcStatoMessaggiRD
            Me.dcStatoMessaggiRD = New DataColumn("StatoMessaggiRD", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRD)
            'dcStatoMessaggiRT
            Me.dcStatoMessaggiRT = New DataColumn("StatoMessaggiRT", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRT)
            'dcStatoMessaggiFC
            Me.dcStatoMessaggiFC = New DataColumn("StatoMessaggiFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiFC)
            'dcStatoMessaggiDI
            Me.dcStatoMessaggiDI = New DataColumn("StatoMessaggiDI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiDI)
            'dcStatoMessaggiEC
            Me.dcStatoMessaggiEC = New DataColumn("StatoMessaggiEC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiEC)
            'dcStatoMessaggiRX
            Me.dcStatoMessaggiRX = New DataColumn("StatoMessaggiRX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRX)
            'dcStatoMessaggiACC
            Me.dcStatoMessaggiACC = New DataColumn("StatoMessaggiACC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiACC)
            'dcStatoMessaggiDIRCAM
            Me.dcStatoMessaggiDIRCAM = New DataColumn("StatoMessaggiDIRCAM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiDIRCAM)
            'dcStatoMessaggiRH
            Me.dcStatoMessaggiRH = New DataColumn("StatoMessaggiRH", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRH)
            'dcStatoMessaggiIP
            Me.dcStatoMessaggiIP = New DataColumn("StatoMessaggiIP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiIP)
            'dcStatoMessaggiRP
            Me.dcStatoMessaggiRP = New DataColumn("StatoMessaggiRP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRP)
            'dcStatoMessaggiRV
            Me.dcStatoMessaggiRV = New DataColumn("StatoMessaggiRV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRV)
            'dcStatoMessaggiRV2
            Me.dcStatoMessaggiRV2 = New DataColumn("StatoMessaggiRV2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRV2)
            'dcStatoMessaggiTR
            Me.dcStatoMessaggiTR = New DataColumn("StatoMessaggiTR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiTR)
            'dcStatoMessaggiRL
            Me.dcStatoMessaggiRL = New DataColumn("StatoMessaggiRL", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRL)
            'dcStatoMessaggiRM
            Me.dcStatoMessaggiRM = New DataColumn("StatoMessaggiRM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRM)
            'dcStatoMessaggiRW
            Me.dcStatoMessaggiRW = New DataColumn("StatoMessaggiRW", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRW)
            'dcStatoMessaggiROII
            Me.dcStatoMessaggiROII = New DataColumn("StatoMessaggiROII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiROII)
            'dcStatoMessaggiRS
            Me.dcStatoMessaggiRS = New DataColumn("StatoMessaggiRS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRS)
            'dcStatoMessaggiOP
            Me.dcStatoMessaggiOP = New DataColumn("StatoMessaggiOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiOP)
            'dcFlagEsoneroVC_IRAP
            Me.dcFlagEsoneroVC_IRAP = New DataColumn("FlagEsoneroVC_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' FlagEsoneroVC_IRAP is Int16 and EsoneroVC_IRAP, added next, is a one-character
            ' string. As with the non-IRAP pair, they are distinct columns of different types.
            Columns.Add(Me.dcFlagEsoneroVC_IRAP)
            'dcEsoneroVC_IRAP
            Me.dcEsoneroVC_IRAP = New DataColumn("EsoneroVC_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEsoneroVC_IRAP.MaxLength = 1
            Columns.Add(Me.dcEsoneroVC_IRAP)
            'dcDatVarImpCaFi
            Me.dcDatVarImpCaFi = New DataColumn("DatVarImpCaFi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarImpCaFi.MaxLength = 8
            ' DatVarImpCaFi and OraVarImpCaFi come with the ImpCaFi checklist triple and the
            ' ImpCasFiscEseguito flag. Nothing here keeps the four in step.
            Columns.Add(Me.dcDatVarImpCaFi)
            'dcOraVarImpCaFi
            Me.dcOraVarImpCaFi = New DataColumn("OraVarImpCaFi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarImpCaFi.MaxLength = 6
            Columns.Add(Me.dcOraVarImpCaFi)
            'dcChkLst_ImpCaFiYes
            Me.dcChkLst_ImpCaFiYes = New DataColumn("ChkLst_ImpCaFiYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpCaFiYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpCaFiYes)
            'dcChkLst_ImpCaFiNo
            Me.dcChkLst_ImpCaFiNo = New DataColumn("ChkLst_ImpCaFiNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpCaFiNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpCaFiNo)
            'dcChkLst_ImpCaFiUnNec
            Me.dcChkLst_ImpCaFiUnNec = New DataColumn("ChkLst_ImpCaFiUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpCaFiUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpCaFiUnNec)
            'dcImpCasFiscEseguito
            Me.dcImpCasFiscEseguito = New DataColumn("ImpCasFiscEseguito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcImpCasFiscEseguito.MaxLength = 1
            ' ImpCasFiscEseguito holds a single character.
            Columns.Add(Me.dcImpCasFiscEseguito)
            'dcCompIntCorr
            Me.dcCompIntCorr = New DataColumn("CompIntCorr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompIntCorr.MaxLength = 1
            ' CompIntCorr is added before RichIntCorr, the reverse of the Rich-then-Comp order
            ' used elsewhere. There are no Las or Old columns for IntCorr.
            Columns.Add(Me.dcCompIntCorr)
            'dcRichIntCorr
            Me.dcRichIntCorr = New DataColumn("RichIntCorr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichIntCorr.MaxLength = 1
            Columns.Add(Me.dcRichIntCorr)
            'dcStatoMessaggiINTCORR
            Me.dcStatoMessaggiINTCORR = New DataColumn("StatoMessaggiINTCORR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiINTCORR)
            'dcDatVarAccRidPrev
            Me.dcDatVarAccRidPrev = New DataColumn("DatVarAccRidPrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarAccRidPrev.MaxLength = 8
            ' DatVarAccRidPrev and OraVarAccRidPrev form an 8 and 6 character pair.
            Columns.Add(Me.dcDatVarAccRidPrev)
            'dcOraVarAccRidPrev
            Me.dcOraVarAccRidPrev = New DataColumn("OraVarAccRidPrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarAccRidPrev.MaxLength = 6
            Columns.Add(Me.dcOraVarAccRidPrev)
            'dcNumS_RighiS490
            Me.dcNumS_RighiS490 = New DataColumn("NumS_RighiS490", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiS490)
            'dcNumS_PatentBox
            Me.dcNumS_PatentBox = New DataColumn("NumS_PatentBox", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_PatentBox)
            'dcPresVistoSuperBonus
            Me.dcPresVistoSuperBonus = New DataColumn("PresVistoSuperBonus", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPresVistoSuperBonus.MaxLength = 1
            ' PresVistoSuperBonus holds a single character.
            Columns.Add(Me.dcPresVistoSuperBonus)
            'dcDataAcc
            Me.dcDataAcc = New DataColumn("DataAcc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataAcc.MaxLength = 8
            ' DataAcc and DataAcc_IRAP each hold at most 8 characters.
            Columns.Add(Me.dcDataAcc)
            'dcDataAcc_IRAP
            Me.dcDataAcc_IRAP = New DataColumn("DataAcc_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataAcc_IRAP.MaxLength = 8
            Columns.Add(Me.dcDataAcc_IRAP)
            'dcDatVarImpPDS
            Me.dcDatVarImpPDS = New DataColumn("DatVarImpPDS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarImpPDS.MaxLength = 8
            ' DatVarImpPDS and OraVarImpPDS come with the ImpPDS checklist triple and the
            ' ImpPDSEseguito flag.
            Columns.Add(Me.dcDatVarImpPDS)
            'dcOraVarImpPDS
            Me.dcOraVarImpPDS = New DataColumn("OraVarImpPDS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarImpPDS.MaxLength = 6
            Columns.Add(Me.dcOraVarImpPDS)
            'dcChkLst_ImpPDSYes
            Me.dcChkLst_ImpPDSYes = New DataColumn("ChkLst_ImpPDSYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpPDSYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpPDSYes)
            'dcChkLst_ImpPDSNo
            Me.dcChkLst_ImpPDSNo = New DataColumn("ChkLst_ImpPDSNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpPDSNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpPDSNo)
            'dcChkLst_ImpPDSUnNec
            Me.dcChkLst_ImpPDSUnNec = New DataColumn("ChkLst_ImpPDSUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpPDSUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpPDSUnNec)
            'dcImpPDSEseguito
            Me.dcImpPDSEseguito = New DataColumn("ImpPDSEseguito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcImpPDSEseguito.MaxLength = 1
            Columns.Add(Me.dcImpPDSEseguito)
            'dcNumS_RighiS45c15
            Me.dcNumS_RighiS45c15 = New DataColumn("NumS_RighiS45c15", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS_RighiS45c15 is Int16 and separate from NumS_RighiS45.
            Columns.Add(Me.dcNumS_RighiS45c15)
            'dcStatoArchModRedd
            Me.dcStatoArchModRedd = New DataColumn("StatoArchModRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' StatoArchModRedd, StatoArchImpRedd and StatoArchProsp are Int16.
            Columns.Add(Me.dcStatoArchModRedd)
            'dcStatoArchImpRedd
            Me.dcStatoArchImpRedd = New DataColumn("StatoArchImpRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoArchImpRedd)
            'dcStatoArchProsp
            Me.dcStatoArchProsp = New DataColumn("StatoArchProsp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoArchProsp)
            'dcDatVarArch
            Me.dcDatVarArch = New DataColumn("DatVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarArch.MaxLength = 8
            ' DatVarArch, OraVarArch and SiglaOpArch repeat the 8, 6 and 10 stamp widths.
            Columns.Add(Me.dcDatVarArch)
            'dcOraVarArch
            Me.dcOraVarArch = New DataColumn("OraVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarArch.MaxLength = 6
            Columns.Add(Me.dcOraVarArch)
            'dcSiglaOpArch
            Me.dcSiglaOpArch = New DataColumn("SiglaOpArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOpArch.MaxLength = 10
            Columns.Add(Me.dcSiglaOpArch)
            'dcPubblica
            Me.dcPubblica = New DataColumn("Pubblica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPubblica.MaxLength = 1
            ' Pubblica and Notifica are single characters.
            Columns.Add(Me.dcPubblica)
            'dcNotifica
            Me.dcNotifica = New DataColumn("Notifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNotifica.MaxLength = 1
            Columns.Add(Me.dcNotifica)
            'dcSys_NumArc
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Sys_NumArc is the third part of the table key and holds at most 3 characters. Unlike
            ' ChiavePadre and ChiaveCustom it carries no "PK" extended property. Anything that
            ' collects key columns by that marker therefore finds two columns, while the
            ' constraint checks three.
            Me.dcSys_NumArc.MaxLength = 3
            Columns.Add(Me.dcSys_NumArc)
            'dcSys_Identity
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' AllowDBNull False together with AutoIncrement means every new row receives a value
            ' here without the caller setting one.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            ' Seed 1 and step 1 mean the first row added to this table instance gets 1, the next
            ' 2, and so on. The counter belongs to this instance only, so two separate instances
            ' hand out the same numbers. Removing rows does not give their numbers back.
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            ' Sys_Identity is Int32, so bridator largest value is 2147483647. It is not part of the
            ' unique key. A value set by hand that repeats an existing one is not caught by any
            ' constraint in this table.
            Columns.Add(Me.dcSys_Identity)
            'dcSys_NumDic
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic has no default value and no auto-increment, yet refuses DBNull. A row
            ' added without a value in this column throws NoNullAllowedException, so callers must
            ' set it before Rows.Add.
            Me.dcSys_NumDic.AllowDBNull = False
            ' Sys_NumDic is Int32 and is not part of the unique key, so two rows may share a
            ' value.
            Columns.Add(Me.dcSys_NumDic)

            ' The three columns listed here are what ADO.NET enforces, not the "PK" extended
            ' properties. Passing True makes ChiavePadre, ChiaveCustom and Sys_NumArc the table's
            ' primary key. Each of them then refuses DBNull, and adding a second row with the same
            ' three values throws ConstraintException while EnforceConstraints is on. This line
            ' must stay after all three Columns.Add calls, because a constraint over columns not
            ' yet in the table is rejected. It also throws if the table already has a primary key
            ' or a constraint with this name.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_088", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))

        End Sub
#End Region

    End Class

End Class
