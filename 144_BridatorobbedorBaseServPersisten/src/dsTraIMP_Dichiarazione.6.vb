Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _IMP_016DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the schema for one table instance: the columns, each with bridator type and length
        ''' limit, followed by the composite key. It must run only once per instance, because
        ''' adding a second column with an existing name throws a DuplicateNameException. The
        ''' order of the Add calls fixes each column's ordinal. Any code that reads or loads
        ''' rows by position, such as ItemArray or LoadDataRow, depends on that order, so a new
        ''' column belongs at the end unless every positional caller is updated with it. No
        ''' column is given an expression, so none of the totals here are computed by ADO.NET.
        ''' Whatever fills them must keep them consistent with the other values.
        ''' </summary>
        Private Sub InitClass()
            ' MappingType.Element makes WriteXml write each column as a child element rather
            ' than an attribute. Changing it alters the XML that is produced and read back.
            Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            ' MaxLength is enforced on string columns. Assigning a longer string throws an
            ' ArgumentException instead of truncating, so every one-character flag in this
            ' table accepts at most one character.
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
            ' DatVar holds up to 6 characters and OraVar up to 4. Both are plain strings, so
            ' the table checks only their length and never their content.
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, MappingType.Element)
            ' The parent key holds up to 6 characters. Since it is part of the primary key, a
            ' longer value fails on assignment before the uniqueness check is ever reached.
            Me.dcChiavePadre.MaxLength = 6
            ' The "PK" extended property is only metadata attached to the column. ADO.NET
            ' itself does not act on it, and the key is enforced solely by the constraint at
            ' the end of this method.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadre)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
            ' The custom key holds up to 3 characters and is the second part of the composite
            ' key.
            Me.dcChiaveCustom.MaxLength = 3
            ' Another "PK" metadata flag that is never enforced here. Sys_NumArc takes part in
            ' the unique key without carrying this flag, so code that finds key columns by
            ' reading the flag sees only two of the three.
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcRipContab = New DataColumn("RipContab", GetType(String), Nothing, MappingType.Element)
            Me.dcRipContab.MaxLength = 1
            MyBase.Columns.Add(Me.dcRipContab)
            ' Decimal columns have no length limit. They accept DBNull unless a value is set,
            ' so code that sums them must handle missing values explicitly rather than treat
            ' them as zero.
            Me.dcTotale_CompEs = New DataColumn("Totale_CompEs", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcTotale_CompEs)
            Me.dcTotale_PagPer = New DataColumn("Totale_PagPer", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcTotale_PagPer)
            ' Calc_H, CalcImpAntIrap and CalcImpAntIres are Int16, which holds values from
            ' -32768 to 32767. Assigning anything outside that range fails when the value is
            ' converted to the column type.
            Me.dcCalc_H = New DataColumn("Calc_H", GetType(Int16), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_H)
            Me.dcCalcImpAntIrap = New DataColumn("CalcImpAntIrap", GetType(Int16), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcImpAntIrap)
            Me.dcCalcImpAntIres = New DataColumn("CalcImpAntIres", GetType(Int16), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcImpAntIres)
            Me.dcH_Plus_Imp = New DataColumn("H_Plus_Imp", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_Imp)
            Me.dcH_Plus_1 = New DataColumn("H_Plus_1", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_1)
            Me.dcH_Plus_2 = New DataColumn("H_Plus_2", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_2)
            Me.dcH_Plus_3 = New DataColumn("H_Plus_3", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_3)
            Me.dcH_Plus_Res = New DataColumn("H_Plus_Res", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_Res)
            Me.dcH_Plus_Irap = New DataColumn("H_Plus_Irap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_Irap)
            Me.dcH_1_Imp = New DataColumn("H_1_Imp", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_Imp)
            Me.dcH_1_1 = New DataColumn("H_1_1", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_1)
            Me.dcH_1_2 = New DataColumn("H_1_2", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_2)
            Me.dcH_1_3 = New DataColumn("H_1_3", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_3)
            Me.dcH_1_Res = New DataColumn("H_1_Res", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_Res)
            Me.dcH_1_Irap = New DataColumn("H_1_Irap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_Irap)
            Me.dcH_2_Imp = New DataColumn("H_2_Imp", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_2_Imp)
            Me.dcH_2_1 = New DataColumn("H_2_1", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_2_1)
            Me.dcH_2_2 = New DataColumn("H_2_2", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_2_2)
            Me.dcH_2_Res = New DataColumn("H_2_Res", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_2_Res)
            Me.dcH_2_Irap = New DataColumn("H_2_Irap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_2_Irap)
            Me.dcH_3_Imp = New DataColumn("H_3_Imp", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_3_Imp)
            Me.dcH_3_1 = New DataColumn("H_3_1", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_3_1)
            Me.dcH_3_Res = New DataColumn("H_3_Res", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_3_Res)
            Me.dcH_3_Irap = New DataColumn("H_3_Irap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_3_Irap)
            Me.dcH_Tot_Imp = New DataColumn("H_Tot_Imp", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Tot_Imp)
            Me.dcH_Tot_1 = New DataColumn("H_Tot_1", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Tot_1)
            Me.dcH_Tot_2 = New DataColumn("H_Tot_2", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Tot_2)
            Me.dcH_Tot_3 = New DataColumn("H_Tot_3", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Tot_3)
            Me.dcH_Tot_Res = New DataColumn("H_Tot_Res", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Tot_Res)
            Me.dcH_Tot_Irap = New DataColumn("H_Tot_Irap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Tot_Irap)
            ' The two note columns each hold at most 60 characters. Longer text is rejected,
            ' not cut short, so callers must trim it first.
            Me.dcH_Annota1 = New DataColumn("H_Annota1", GetType(String), Nothing, MappingType.Element)
            Me.dcH_Annota1.MaxLength = 60
            MyBase.Columns.Add(Me.dcH_Annota1)
            Me.dcH_Annota2 = New DataColumn("H_Annota2", GetType(String), Nothing, MappingType.Element)
            Me.dcH_Annota2.MaxLength = 60
            MyBase.Columns.Add(Me.dcH_Annota2)
            Me.dcH_Plus_1_NoIrap = New DataColumn("H_Plus_1_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_1_NoIrap)
            Me.dcH_1_1_NoIrap = New DataColumn("H_1_1_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_1_NoIrap)
            Me.dcH_2_1_NoIrap = New DataColumn("H_2_1_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_2_1_NoIrap)
            Me.dcH_Tot_1_NoIrap = New DataColumn("H_Tot_1_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Tot_1_NoIrap)
            Me.dcH_Plus_2_NoIrap = New DataColumn("H_Plus_2_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_2_NoIrap)
            Me.dcH_1_2_NoIrap = New DataColumn("H_1_2_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_2_NoIrap)
            Me.dcH_2_2_NoIrap = New DataColumn("H_2_2_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_2_2_NoIrap)
            Me.dcH_3_2_NoIrap = New DataColumn("H_3_2_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_3_2_NoIrap)
            Me.dcH_Tot_2_NoIrap = New DataColumn("H_Tot_2_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Tot_2_NoIrap)
            Me.dcH_Plus_Imp_NoIrap = New DataColumn("H_Plus_Imp_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_Imp_NoIrap)
            Me.dcH_1_Imp_NoIrap = New DataColumn("H_1_Imp_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_Imp_NoIrap)
            Me.dcH_2_Imp_NoIrap = New DataColumn("H_2_Imp_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_2_Imp_NoIrap)
            Me.dcH_3_Imp_NoIrap = New DataColumn("H_3_Imp_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_3_Imp_NoIrap)
            Me.dcH_Plus_NoIrap = New DataColumn("H_Plus_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Plus_NoIrap)
            Me.dcH_1_NoIrap = New DataColumn("H_1_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_1_NoIrap)
            Me.dcH_Tot_NoIrap = New DataColumn("H_Tot_NoIrap", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Tot_NoIrap)
            Me.dcNoSoci_Tot_1 = New DataColumn("NoSoci_Tot_1", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcNoSoci_Tot_1)
            Me.dcNoSoci_PagPer = New DataColumn("NoSoci_PagPer", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcNoSoci_PagPer)
            Me.dcProf_Tot_1 = New DataColumn("Prof_Tot_1", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcProf_Tot_1)
            Me.dcProf_PagPer = New DataColumn("Prof_PagPer", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcProf_PagPer)
            Me.dcCoCoCo_Tot_1 = New DataColumn("CoCoCo_Tot_1", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcCoCoCo_Tot_1)
            Me.dcCoCoCo_PagPer = New DataColumn("CoCoCo_PagPer", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcCoCoCo_PagPer)
            Me.dcSocCoCoCo_PagPer = New DataColumn("SocCoCoCo_PagPer", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcSocCoCoCo_PagPer)
            Me.dcSocCoCoCo_Tot_1 = New DataColumn("SocCoCoCo_Tot_1", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcSocCoCoCo_Tot_1)
            Me.dcH_Ires0_CrePre = New DataColumn("H_Ires0_CrePre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires0_CrePre)
            Me.dcH_Ires0_River = New DataColumn("H_Ires0_River", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires0_River)
            Me.dcH_Ires0_EccRiv = New DataColumn("H_Ires0_EccRiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires0_EccRiv)
            Me.dcH_Ires0_CreCorr = New DataColumn("H_Ires0_CreCorr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires0_CreCorr)
            Me.dcH_Ires0_EccCre = New DataColumn("H_Ires0_EccCre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires0_EccCre)
            Me.dcH_Ires1_CrePre = New DataColumn("H_Ires1_CrePre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires1_CrePre)
            Me.dcH_Ires1_River = New DataColumn("H_Ires1_River", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires1_River)
            Me.dcH_Ires1_EccRiv = New DataColumn("H_Ires1_EccRiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires1_EccRiv)
            Me.dcH_Ires1_CreCorr = New DataColumn("H_Ires1_CreCorr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires1_CreCorr)
            Me.dcH_Ires1_EccCre = New DataColumn("H_Ires1_EccCre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires1_EccCre)
            Me.dcH_Ires2_CrePre = New DataColumn("H_Ires2_CrePre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires2_CrePre)
            Me.dcH_Ires2_River = New DataColumn("H_Ires2_River", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires2_River)
            Me.dcH_Ires2_EccRiv = New DataColumn("H_Ires2_EccRiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires2_EccRiv)
            Me.dcH_Ires2_CreCorr = New DataColumn("H_Ires2_CreCorr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires2_CreCorr)
            Me.dcH_Ires2_EccCre = New DataColumn("H_Ires2_EccCre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires2_EccCre)
            Me.dcH_Ires3_Accant = New DataColumn("H_Ires3_Accant", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires3_Accant)
            Me.dcH_Ires3_CreCorr = New DataColumn("H_Ires3_CreCorr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Ires3_CreCorr)
            Me.dcH_IresT_CrePre = New DataColumn("H_IresT_CrePre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IresT_CrePre)
            Me.dcH_IresT_River = New DataColumn("H_IresT_River", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IresT_River)
            Me.dcH_IresT_EccRiv = New DataColumn("H_IresT_EccRiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IresT_EccRiv)
            Me.dcH_IresT_CreCorr = New DataColumn("H_IresT_CreCorr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IresT_CreCorr)
            Me.dcH_IresT_EccCre = New DataColumn("H_IresT_EccCre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IresT_EccCre)
            Me.dcH_Irap0_CrePre = New DataColumn("H_Irap0_CrePre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap0_CrePre)
            Me.dcH_Irap0_River = New DataColumn("H_Irap0_River", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap0_River)
            Me.dcH_Irap0_EccRiv = New DataColumn("H_Irap0_EccRiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap0_EccRiv)
            Me.dcH_Irap0_CreCorr = New DataColumn("H_Irap0_CreCorr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap0_CreCorr)
            Me.dcH_Irap0_EccCre = New DataColumn("H_Irap0_EccCre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap0_EccCre)
            Me.dcH_Irap1_CrePre = New DataColumn("H_Irap1_CrePre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap1_CrePre)
            Me.dcH_Irap1_River = New DataColumn("H_Irap1_River", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap1_River)
            Me.dcH_Irap1_EccRiv = New DataColumn("H_Irap1_EccRiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap1_EccRiv)
            Me.dcH_Irap1_CreCorr = New DataColumn("H_Irap1_CreCorr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap1_CreCorr)
            Me.dcH_Irap1_EccCre = New DataColumn("H_Irap1_EccCre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap1_EccCre)
            Me.dcH_Irap2_CrePre = New DataColumn("H_Irap2_CrePre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap2_CrePre)
            Me.dcH_Irap2_River = New DataColumn("H_Irap2_River", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap2_River)
            Me.dcH_Irap2_EccRiv = New DataColumn("H_Irap2_EccRiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap2_EccRiv)
            Me.dcH_Irap2_CreCorr = New DataColumn("H_Irap2_CreCorr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap2_CreCorr)
            Me.dcH_Irap2_EccCre = New DataColumn("H_Irap2_EccCre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_Irap2_EccCre)
            Me.dcH_IrapT_CrePre = New DataColumn("H_IrapT_CrePre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IrapT_CrePre)
            Me.dcH_IrapT_River = New DataColumn("H_IrapT_River", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IrapT_River)
            Me.dcH_IrapT_EccRiv = New DataColumn("H_IrapT_EccRiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IrapT_EccRiv)
            Me.dcH_IrapT_CreCorr = New DataColumn("H_IrapT_CreCorr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IrapT_CreCorr)
            Me.dcH_IrapT_EccCre = New DataColumn("H_IrapT_EccCre", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcH_IrapT_EccCre)
            ' ChkDiffArr is a one-character flag, while DicuiImpDiffArr and ImpDiffArr are
            ' decimals. The table does not tie the flag to either amount.
            Me.dcChkDiffArr = New DataColumn("ChkDiffArr", GetType(String), Nothing, MappingType.Element)
            Me.dcChkDiffArr.MaxLength = 1
            MyBase.Columns.Add(Me.dcChkDiffArr)
            Me.dcDicuiImpDiffArr = New DataColumn("DicuiImpDiffArr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcDicuiImpDiffArr)
            Me.dcImpDiffArr = New DataColumn("ImpDiffArr", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcImpDiffArr)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, MappingType.Element)
            ' The archive number is a string of up to 5 characters, not a number. Key matching
            ' therefore compares text, so values such as "1" and "01" count as different keys.
            Me.dcSys_NumArc.MaxLength = 5
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, MappingType.Element)
            ' Sys_Identity is filled by the table itself, starting at 1 and stepping by 1. The
            ' numbers are generated in memory per table instance, so two separate instances
            ' can hand out the same value. The column is not part of the unique constraint, so
            ' two rows with the same value here do not break the key.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Int32), Nothing, MappingType.Element)
            ' Sys_NumDic has no default and does not accept DBNull. A new row must get a value
            ' here before it is added, or Rows.Add throws a NoNullAllowedException.
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' Passing True makes this constraint the table's primary key, so ChiavePadre,
            ' ChiaveCustom and Sys_NumArc become non-nullable and a row lacking any of them is
            ' rejected on add. Uniqueness covers the three values together, so one parent and
            ' custom key may repeat under different archive numbers. For example, ("P1", "C1",
            ' "1") and ("P1", "C1", "2") can coexist, but adding a second ("P1", "C1", "1")
            ' throws a ConstraintException. While the owning DataSet has EnforceConstraints
            ' set to False, duplicates are held until the flag is set back to True, and the
            ' check runs then. Whether "c1" and "C1" count as the same key follows the table's
            ' CaseSensitive setting. This line must stay after the Columns.Add calls for all
            ' three columns, because a constraint can only be built on columns that already
            ' belong to the table.
            Me.Constraints.Add(New UniqueConstraint("UqcIMP_016", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))
        End Sub

        ''' <summary>
        ''' Each accessor returns the column object created in InitClass. Code that uses these
        ''' properties instead of name strings keeps working if a column is renamed here.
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

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property RipContabColumn() As DataColumn
            Get
                Return Me.dcRipContab
            End Get
        End Property

        Public ReadOnly Property Totale_CompEsColumn() As DataColumn
            Get
                Return Me.dcTotale_CompEs
            End Get
        End Property

        Public ReadOnly Property Totale_PagPerColumn() As DataColumn
            Get
                Return Me.dcTotale_PagPer
            End Get
        End Property

        Public ReadOnly Property Calc_HColumn() As DataColumn
            Get
                Return Me.dcCalc_H
            End Get
        End Property

        Public ReadOnly Property CalcImpAntIrapColumn() As DataColumn
            Get
                Return Me.dcCalcImpAntIrap
            End Get
        End Property

        Public ReadOnly Property CalcImpAntIresColumn() As DataColumn
            Get
                Return Me.dcCalcImpAntIres
            End Get
        End Property

        Public ReadOnly Property H_Plus_ImpColumn() As DataColumn
            Get
                Return Me.dcH_Plus_Imp
            End Get
        End Property

        Public ReadOnly Property H_Plus_1Column() As DataColumn
            Get
                Return Me.dcH_Plus_1
            End Get
        End Property

        Public ReadOnly Property H_Plus_2Column() As DataColumn
            Get
                Return Me.dcH_Plus_2
            End Get
        End Property

        Public ReadOnly Property H_Plus_3Column() As DataColumn
            Get
                Return Me.dcH_Plus_3
            End Get
        End Property

        Public ReadOnly Property H_Plus_ResColumn() As DataColumn
            Get
                Return Me.dcH_Plus_Res
            End Get
        End Property

        Public ReadOnly Property H_Plus_IrapColumn() As DataColumn
            Get
                Return Me.dcH_Plus_Irap
            End Get
        End Property

        Public ReadOnly Property H_1_ImpColumn() As DataColumn
            Get
                Return Me.dcH_1_Imp
            End Get
        End Property

        Public ReadOnly Property H_1_1Column() As DataColumn
            Get
                Return Me.dcH_1_1
            End Get
        End Property

        Public ReadOnly Property H_1_2Column() As DataColumn
            Get
                Return Me.dcH_1_2
            End Get
        End Property

        Public ReadOnly Property H_1_3Column() As DataColumn
            Get
                Return Me.dcH_1_3
            End Get
        End Property

        Public ReadOnly Property H_1_ResColumn() As DataColumn
            Get
                Return Me.dcH_1_Res
            End Get
        End Property

        Public ReadOnly Property H_1_IrapColumn() As DataColumn
            Get
                Return Me.dcH_1_Irap
            End Get
        End Property

        Public ReadOnly Property H_2_ImpColumn() As DataColumn
            Get
                Return Me.dcH_2_Imp
            End Get
        End Property

        Public ReadOnly Property H_2_1Column() As DataColumn
            Get
                Return Me.dcH_2_1
            End Get
        End Property

        Public ReadOnly Property H_2_2Column() As DataColumn
            Get
                Return Me.dcH_2_2
            End Get
        End Property

        Public ReadOnly Property H_2_ResColumn() As DataColumn
            Get
                Return Me.dcH_2_Res
            End Get
        End Property

        Public ReadOnly Property H_2_IrapColumn() As DataColumn
            Get
                Return Me.dcH_2_Irap
            End Get
        End Property

        Public ReadOnly Property H_3_ImpColumn() As DataColumn
            Get
                Return Me.dcH_3_Imp
            End Get
        End Property

        Public ReadOnly Property H_3_1Column() As DataColumn
            Get
                Return Me.dcH_3_1
            End Get
        End Property

        Public ReadOnly Property H_3_ResColumn() As DataColumn
            Get
                Return Me.dcH_3_Res
            End Get
        End Property

        Public ReadOnly Property H_3_IrapColumn() As DataColumn
            Get
                Return Me.dcH_3_Irap
            End Get
        End Property

        Public ReadOnly Property H_Tot_ImpColumn() As DataColumn
            Get
                Return Me.dcH_Tot_Imp
            End Get
        End Property

        Public ReadOnly Property H_Tot_1Column() As DataColumn
            Get
                Return Me.dcH_Tot_1
            End Get
        End Property

        Public ReadOnly Property H_Tot_2Column() As DataColumn
            Get
                Return Me.dcH_Tot_2
            End Get
        End Property

        Public ReadOnly Property H_Tot_3Column() As DataColumn
            Get
                Return Me.dcH_Tot_3
            End Get
        End Property

        Public ReadOnly Property H_Tot_ResColumn() As DataColumn
            Get
                Return Me.dcH_Tot_Res
            End Get
        End Property

        Public ReadOnly Property H_Tot_IrapColumn() As DataColumn
            Get
                Return Me.dcH_Tot_Irap
            End Get
        End Property

        Public ReadOnly Property H_Annota1Column() As DataColumn
            Get
                Return Me.dcH_Annota1
            End Get
        End Property

        Public ReadOnly Property H_Annota2Column() As DataColumn
            Get
                Return Me.dcH_Annota2
            End Get
        End Property

        Public ReadOnly Property H_Plus_1_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_Plus_1_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_1_1_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_1_1_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_2_1_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_2_1_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_Tot_1_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_Tot_1_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_Plus_2_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_Plus_2_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_1_2_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_1_2_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_2_2_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_2_2_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_3_2_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_3_2_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_Tot_2_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_Tot_2_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_Plus_Imp_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_Plus_Imp_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_1_Imp_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_1_Imp_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_2_Imp_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_2_Imp_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_3_Imp_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_3_Imp_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_Plus_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_Plus_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_1_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_1_NoIrap
            End Get
        End Property

        Public ReadOnly Property H_Tot_NoIrapColumn() As DataColumn
            Get
                Return Me.dcH_Tot_NoIrap
            End Get
        End Property

        Public ReadOnly Property NoSoci_Tot_1Column() As DataColumn
            Get
                Return Me.dcNoSoci_Tot_1
            End Get
        End Property

    End Class

End Class
