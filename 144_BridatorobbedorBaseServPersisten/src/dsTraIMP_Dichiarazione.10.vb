Imports Bridator.Framework
Imports Bridator.Framework.Base
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _IMP_024DataTable
    Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
    Implements System.Collections.IEnumerable

    ''' <summary>
    ''' Builds the schema in a fixed order, so column ordinals follow the order of the Columns.Add
    ''' calls below. Inserting or moving a column shifts the position of every column after it.
    ''' Code that reads columns by index would then pick up the wrong field.
    ''' </summary>
    Private Sub InitClass()
      dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
      ' MaxLength is enforced on assignment: storing a longer string throws instead of
      ' truncating. The same applies to every string column with a limit here.
      dcFLAG.MaxLength = 1
      Columns.Add(dcFLAG)

      dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcDatVar.MaxLength = 6
      Columns.Add(dcDatVar)

      dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOraVar.MaxLength = 4
      Columns.Add(dcOraVar)

      dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcFlagEdit.MaxLength = 1
      Columns.Add(dcFlagEdit)

      dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
      ' Key parts are limited to 6, 3 and 5 characters (ChiavePadre, ChiaveCustom, Sys_NumArc).
      ' A lookup value longer than that can never match a stored row.
      dcChiavePadre.MaxLength = 6
      ' The "PK" extended property only tags the column for code that reads it. The key the
      ' table actually enforces is the constraint at the end of this method.
      dcChiavePadre.ExtendedProperties.Add("PK", True)
      Columns.Add(dcChiavePadre)

      dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiaveCustom.MaxLength = 3
      dcChiaveCustom.ExtendedProperties.Add("PK", True)
      Columns.Add(dcChiaveCustom)

      dcRipContab = New DataColumn("RipContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcRipContab.MaxLength = 1
      Columns.Add(dcRipContab)

      ' Int16 column, so only values from -32768 to 32767 fit. A larger number fails when it is
      ' stored.
      dcCalc_H = New DataColumn("Calc_H", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcCalc_H)

      dcCalcImpDifIrap = New DataColumn("CalcImpDifIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcCalcImpDifIrap)

      ' Decimal columns have no AllowDBNull setting, so every amount may be DBNull. Code must
      ' check for DBNull before reading or summing a value.
      dcH_Plus_Imp = New DataColumn("H_Plus_Imp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_Imp)

      dcH_Plus_1 = New DataColumn("H_Plus_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_1)

      dcH_Plus_2 = New DataColumn("H_Plus_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_2)

      dcH_Plus_3 = New DataColumn("H_Plus_3", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_3)

      dcH_Plus_Res = New DataColumn("H_Plus_Res", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_Res)

      dcH_Plus_Irap = New DataColumn("H_Plus_Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_Irap)

      dcH_1_Imp = New DataColumn("H_1_Imp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_Imp)

      dcH_1_1 = New DataColumn("H_1_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_1)

      dcH_1_2 = New DataColumn("H_1_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_2)

      dcH_1_3 = New DataColumn("H_1_3", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_3)

      dcH_1_Res = New DataColumn("H_1_Res", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_Res)

      dcH_1_Irap = New DataColumn("H_1_Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_Irap)

      dcH_2_Imp = New DataColumn("H_2_Imp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_2_Imp)

      dcH_2_1 = New DataColumn("H_2_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_2_1)

      dcH_2_2 = New DataColumn("H_2_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_2_2)

      dcH_2_Res = New DataColumn("H_2_Res", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_2_Res)

      dcH_2_Irap = New DataColumn("H_2_Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_2_Irap)

      dcH_3_Imp = New DataColumn("H_3_Imp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_3_Imp)

      dcH_3_1 = New DataColumn("H_3_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_3_1)

      dcH_3_Res = New DataColumn("H_3_Res", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_3_Res)

      dcH_3_Irap = New DataColumn("H_3_Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_3_Irap)

      dcH_Tot_Imp = New DataColumn("H_Tot_Imp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Tot_Imp)

      dcH_Tot_1 = New DataColumn("H_Tot_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Tot_1)

      dcH_Tot_2 = New DataColumn("H_Tot_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Tot_2)

      dcH_Tot_3 = New DataColumn("H_Tot_3", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Tot_3)

      dcH_Tot_Res = New DataColumn("H_Tot_Res", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Tot_Res)

      dcH_Tot_Irap = New DataColumn("H_Tot_Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Tot_Irap)

      dcH_Annota1 = New DataColumn("H_Annota1", GetType(System.String), Nothing, System.Data.MappingType.Element)
      ' Notes are capped at 60 characters each, and a longer note is refused rather than cut.
      dcH_Annota1.MaxLength = 60
      Columns.Add(dcH_Annota1)

      dcH_Annota2 = New DataColumn("H_Annota2", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcH_Annota2.MaxLength = 60
      Columns.Add(dcH_Annota2)

      dcAccImpDifIres = New DataColumn("AccImpDifIres", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcAccImpDifIres)

      dcCreImpDifIres = New DataColumn("CreImpDifIres", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcCreImpDifIres)

      dcCreImpDifIresPrec = New DataColumn("CreImpDifIresPrec", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcCreImpDifIresPrec)

      dcRivImpDifIres = New DataColumn("RivImpDifIres", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcRivImpDifIres)

      dcEccRivIres = New DataColumn("EccRivIres", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcEccRivIres)

      dcEccImpDifIres = New DataColumn("EccImpDifIres", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcEccImpDifIres)

      dcCreImpDifIrap = New DataColumn("CreImpDifIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcCreImpDifIrap)

      dcCreImpDifIrapPrec = New DataColumn("CreImpDifIrapPrec", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcCreImpDifIrapPrec)

      dcRivImpDifIrap = New DataColumn("RivImpDifIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcRivImpDifIrap)

      dcEccRivIrap = New DataColumn("EccRivIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcEccRivIrap)

      dcEccImpDifIrap = New DataColumn("EccImpDifIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcEccImpDifIrap)

      dcH_Plus_1_NoIrap = New DataColumn("H_Plus_1_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_1_NoIrap)

      dcH_1_1_NoIrap = New DataColumn("H_1_1_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_1_NoIrap)

      dcH_2_1_NoIrap = New DataColumn("H_2_1_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_2_1_NoIrap)

      dcH_Tot_1_NoIrap = New DataColumn("H_Tot_1_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Tot_1_NoIrap)

      dcH_Plus_2_NoIrap = New DataColumn("H_Plus_2_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_2_NoIrap)

      dcH_1_2_NoIrap = New DataColumn("H_1_2_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_2_NoIrap)

      dcH_2_2_NoIrap = New DataColumn("H_2_2_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_2_2_NoIrap)

      dcH_3_2_NoIrap = New DataColumn("H_3_2_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_3_2_NoIrap)

      dcH_Tot_2_NoIrap = New DataColumn("H_Tot_2_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Tot_2_NoIrap)

      dcH_Plus_Imp_NoIrap = New DataColumn("H_Plus_Imp_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_Imp_NoIrap)

      dcH_1_Imp_NoIrap = New DataColumn("H_1_Imp_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_Imp_NoIrap)

      dcH_2_Imp_NoIrap = New DataColumn("H_2_Imp_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_2_Imp_NoIrap)

      dcH_3_Imp_NoIrap = New DataColumn("H_3_Imp_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_3_Imp_NoIrap)

      dcH_Plus_NoIrap = New DataColumn("H_Plus_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Plus_NoIrap)

      dcH_1_NoIrap = New DataColumn("H_1_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_1_NoIrap)

      dcH_Tot_NoIrap = New DataColumn("H_Tot_NoIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH_Tot_NoIrap)

      dcNoSoci_PagPer = New DataColumn("NoSoci_PagPer", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcNoSoci_PagPer)

      dcProf_PagPer = New DataColumn("Prof_PagPer", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcProf_PagPer)

      dcCoCoCo_PagPer = New DataColumn("CoCoCo_PagPer", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcCoCoCo_PagPer)

      dcSocCoCoCo_PagPer = New DataColumn("SocCoCoCo_PagPer", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcSocCoCoCo_PagPer)

      dcChkDiffArr = New DataColumn("ChkDiffArr", GetType(System.String), Nothing, System.Data.MappingType.Element)
      ' ChkDiffArr holds at most one character, like the other single-character flag columns.
      dcChkDiffArr.MaxLength = 1
      Columns.Add(dcChkDiffArr)

      dcDicuiImpDiffArr = New DataColumn("DicuiImpDiffArr", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcDicuiImpDiffArr)

      dcImpDiffArr = New DataColumn("ImpDiffArr", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcImpDiffArr)

      dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
      ' Sys_NumArc is the third key part, so changing bridator length or type also affects FindByKey
      ' and the constraint below.
      dcSys_NumArc.MaxLength = 5
      Columns.Add(dcSys_NumArc)

      ' Sys_Identity is not part of the key. It numbers rows added in memory as 1, 2, 3 and so
      ' on. A removed row's number is not reused, so the values can have gaps.
      dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      ' AllowDBNull is False, but AutoIncrement fills the value on Add, so callers do not have
      ' to set it.
      dcSys_Identity.AllowDBNull = False
      dcSys_Identity.AutoIncrement = True
      dcSys_Identity.AutoIncrementSeed = 1
      dcSys_Identity.AutoIncrementStep = 1
      Columns.Add(dcSys_Identity)

      ' Sys_NumDic refuses DBNull and has no default. A new row must have it set before
      ' Add_IMP_024Row, or Rows.Add throws NoNullAllowedException.
      dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      dcSys_NumDic.AllowDBNull = False
      Columns.Add(dcSys_NumDic)

      ' The key is ChiavePadre, ChiaveCustom and Sys_NumArc together, in that order. With the
      ' last argument True this constraint becomes the table's primary key, which Rows.Find in
      ' FindByKey depends on. The key columns then refuse DBNull. Adding a second row with the
      ' same three values throws a ConstraintException. Two rows may share ChiavePadre and
      ' ChiaveCustom if their Sys_NumArc differs.
      Constraints.Add(New System.Data.UniqueConstraint("UqcIMP_024", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
    End Sub

    Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
      Get
        Return dcFLAG
      End Get
    End Property

    Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
      Get
        Return dcDatVar
      End Get
    End Property

    Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
      Get
        Return dcOraVar
      End Get
    End Property

    Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
      Get
        Return dcFlagEdit
      End Get
    End Property

    Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
      Get
        Return dcChiavePadre
      End Get
    End Property

    Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
      Get
        Return dcChiaveCustom
      End Get
    End Property

    Public ReadOnly Property RipContabColumn() As System.Data.DataColumn
      Get
        Return dcRipContab
      End Get
    End Property

    Public ReadOnly Property Calc_HColumn() As System.Data.DataColumn
      Get
        Return dcCalc_H
      End Get
    End Property

    Public ReadOnly Property CalcImpDifIrapColumn() As System.Data.DataColumn
      Get
        Return dcCalcImpDifIrap
      End Get
    End Property

    Public ReadOnly Property H_Plus_ImpColumn() As System.Data.DataColumn
      Get
        Return dcH_Plus_Imp
      End Get
    End Property

    Public ReadOnly Property H_Plus_1Column() As System.Data.DataColumn
      Get
        Return dcH_Plus_1
      End Get
    End Property

    Public ReadOnly Property H_Plus_2Column() As System.Data.DataColumn
      Get
        Return dcH_Plus_2
      End Get
    End Property

    Public ReadOnly Property H_Plus_3Column() As System.Data.DataColumn
      Get
        Return dcH_Plus_3
      End Get
    End Property

    Public ReadOnly Property H_Plus_ResColumn() As System.Data.DataColumn
      Get
        Return dcH_Plus_Res
      End Get
    End Property

    Public ReadOnly Property H_Plus_IrapColumn() As System.Data.DataColumn
      Get
        Return dcH_Plus_Irap
      End Get
    End Property

    Public ReadOnly Property H_1_ImpColumn() As System.Data.DataColumn
      Get
        Return dcH_1_Imp
      End Get
    End Property

    Public ReadOnly Property H_1_1Column() As System.Data.DataColumn
      Get
        Return dcH_1_1
      End Get
    End Property

    Public ReadOnly Property H_1_2Column() As System.Data.DataColumn
      Get
        Return dcH_1_2
      End Get
    End Property

    Public ReadOnly Property H_1_3Column() As System.Data.DataColumn
      Get
        Return dcH_1_3
      End Get
    End Property

    Public ReadOnly Property H_1_ResColumn() As System.Data.DataColumn
      Get
        Return dcH_1_Res
      End Get
    End Property

    Public ReadOnly Property H_1_IrapColumn() As System.Data.DataColumn
      Get
        Return dcH_1_Irap
      End Get
    End Property

    Public ReadOnly Property H_2_ImpColumn() As System.Data.DataColumn
      Get
        Return dcH_2_Imp
      End Get
    End Property

    Public ReadOnly Property H_2_1Column() As System.Data.DataColumn
      Get
        Return dcH_2_1
      End Get
    End Property

    Public ReadOnly Property H_2_2Column() As System.Data.DataColumn
      Get
        Return dcH_2_2
      End Get
    End Property

    Public ReadOnly Property H_2_ResColumn() As System.Data.DataColumn
      Get
        Return dcH_2_Res
      End Get
    End Property

    Public ReadOnly Property H_2_IrapColumn() As System.Data.DataColumn
      Get
        Return dcH_2_Irap
      End Get
    End Property

    Public ReadOnly Property H_3_ImpColumn() As System.Data.DataColumn
      Get
        Return dcH_3_Imp
      End Get
    End Property

    Public ReadOnly Property H_3_1Column() As System.Data.DataColumn
      Get
        Return dcH_3_1
      End Get
    End Property

    Public ReadOnly Property H_3_ResColumn() As System.Data.DataColumn
      Get
        Return dcH_3_Res
      End Get
    End Property

    Public ReadOnly Property H_3_IrapColumn() As System.Data.DataColumn
      Get
        Return dcH_3_Irap
      End Get
    End Property

    Public ReadOnly Property H_Tot_ImpColumn() As System.Data.DataColumn
      Get
        Return dcH_Tot_Imp
      End Get
    End Property

    Public ReadOnly Property H_Tot_1Column() As System.Data.DataColumn
      Get
        Return dcH_Tot_1
      End Get
    End Property

    Public ReadOnly Property H_Tot_2Column() As System.Data.DataColumn
      Get
        Return dcH_Tot_2
      End Get
    End Property

    Public ReadOnly Property H_Tot_3Column() As System.Data.DataColumn
      Get
        Return dcH_Tot_3
      End Get
    End Property

    Public ReadOnly Property H_Tot_ResColumn() As System.Data.DataColumn
      Get
        Return dcH_Tot_Res
      End Get
    End Property

    Public ReadOnly Property H_Tot_IrapColumn() As System.Data.DataColumn
      Get
        Return dcH_Tot_Irap
      End Get
    End Property

    Public ReadOnly Property H_Annota1Column() As System.Data.DataColumn
      Get
        Return dcH_Annota1
      End Get
    End Property

    Public ReadOnly Property H_Annota2Column() As System.Data.DataColumn
      Get
        Return dcH_Annota2
      End Get
    End Property

    Public ReadOnly Property AccImpDifIresColumn() As System.Data.DataColumn
      Get
        Return dcAccImpDifIres
      End Get
    End Property

    Public ReadOnly Property CreImpDifIresColumn() As System.Data.DataColumn
      Get
        Return dcCreImpDifIres
      End Get
    End Property

    Public ReadOnly Property CreImpDifIresPrecColumn() As System.Data.DataColumn
      Get
        Return dcCreImpDifIresPrec
      End Get
    End Property

    Public ReadOnly Property RivImpDifIresColumn() As System.Data.DataColumn
      Get
        Return dcRivImpDifIres
      End Get
    End Property

    Public ReadOnly Property EccRivIresColumn() As System.Data.DataColumn
      Get
        Return dcEccRivIres
      End Get
    End Property

    Public ReadOnly Property EccImpDifIresColumn() As System.Data.DataColumn
      Get
        Return dcEccImpDifIres
      End Get
    End Property

    Public ReadOnly Property CreImpDifIrapColumn() As System.Data.DataColumn
      Get
        Return dcCreImpDifIrap
      End Get
    End Property

    Public ReadOnly Property CreImpDifIrapPrecColumn() As System.Data.DataColumn
      Get
        Return dcCreImpDifIrapPrec
      End Get
    End Property

    Public ReadOnly Property RivImpDifIrapColumn() As System.Data.DataColumn
      Get
        Return dcRivImpDifIrap
      End Get
    End Property

    Public ReadOnly Property EccRivIrapColumn() As System.Data.DataColumn
      Get
        Return dcEccRivIrap
      End Get
    End Property

    Public ReadOnly Property EccImpDifIrapColumn() As System.Data.DataColumn
      Get
        Return dcEccImpDifIrap
      End Get
    End Property

    Public ReadOnly Property H_Plus_1_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_Plus_1_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_1_1_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_1_1_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_2_1_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_2_1_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_Tot_1_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_Tot_1_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_Plus_2_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_Plus_2_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_1_2_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_1_2_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_2_2_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_2_2_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_3_2_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_3_2_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_Tot_2_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_Tot_2_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_Plus_Imp_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_Plus_Imp_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_1_Imp_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_1_Imp_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_2_Imp_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_2_Imp_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_3_Imp_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_3_Imp_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_Plus_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_Plus_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_1_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_1_NoIrap
      End Get
    End Property

    Public ReadOnly Property H_Tot_NoIrapColumn() As System.Data.DataColumn
      Get
        Return dcH_Tot_NoIrap
      End Get
    End Property

    Public ReadOnly Property NoSoci_PagPerColumn() As System.Data.DataColumn
      Get
        Return dcNoSoci_PagPer
      End Get
    End Property

    Public ReadOnly Property Prof_PagPerColumn() As System.Data.DataColumn
      Get
        Return dcProf_PagPer
      End Get
    End Property

    Public ReadOnly Property CoCoCo_PagPerColumn() As System.Data.DataColumn
      Get
        Return dcCoCoCo_PagPer
      End Get
    End Property

    Public ReadOnly Property SocCoCoCo_PagPerColumn() As System.Data.DataColumn
      Get
        Return dcSocCoCoCo_PagPer
      End Get
    End Property

    Public ReadOnly Property ChkDiffArrColumn() As System.Data.DataColumn
      Get
        Return dcChkDiffArr
      End Get
    End Property

    Public ReadOnly Property DicuiImpDiffArrColumn() As System.Data.DataColumn
      Get
        Return dcDicuiImpDiffArr
      End Get
    End Property

    Public ReadOnly Property ImpDiffArrColumn() As System.Data.DataColumn
      Get
        Return dcImpDiffArr
      End Get
    End Property

    Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
      Get
        Return dcSys_NumArc
      End Get
    End Property

    Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
      Get
        Return dcSys_Identity
      End Get
    End Property

    Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
      Get
        Return dcSys_NumDic
      End Get
    End Property

    ''' <summary>
    ''' Rows.Count includes rows marked Deleted that have not yet been accepted. This can be more
    ''' than the number of live entries.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
      Get
        Return Me.Rows.Count
      End Get
    End Property

    ''' <summary>
    ''' Throws if index is outside 0 to Count - 1. A row marked Deleted can still be returned at
    ''' bridator index.
    ''' </summary>
    Public Default ReadOnly Property Item(ByVal index As Integer) As _IMP_024Row
      Get
        Return DirectCast(Rows(index), _IMP_024Row)
      End Get
    End Property

    ''' <summary>
    ''' The copy is given bridator own column references by InitVars before it is returned. The Column
    ''' properties of the clone then refer to the clone's columns, not to this table's.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataTable
      Dim cln As _IMP_024DataTable = DirectCast(MyBase.Clone(), _IMP_024DataTable)
      cln.InitVars()
      Return cln
    End Function

    ''' <summary>
    ''' The row starts detached: it has the table's schema and defaults but is not counted or
    ''' found by key until Add_IMP_024Row. Set Sys_NumDic and the key columns before adding it.
    ''' </summary>
    Public Function New_IMP_024Row() As _IMP_024Row
      Return DirectCast(Me.NewRow, _IMP_024Row)
    End Function

    ''' <summary>
    ''' Rows.Remove drops the row outright instead of marking it Deleted. No deleted-row state is
    ''' left behind for later change tracking to see.
    ''' </summary>
    Public Sub Remove_IMP_024Row(ByVal row As _IMP_024Row)
      Me.Rows.Remove(row)
    End Sub

    ''' <summary>
    ''' Throws if the row already belongs to a table or breaks the key constraint or a non-null
    ''' column. Sys_Identity gets bridator next value here.
    ''' </summary>
    Public Sub Add_IMP_024Row(ByVal row As _IMP_024Row)
      Me.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Enumerates Rows as is, including rows marked Deleted. Reading the current values of such a
    ''' row throws.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      Return Me.Rows.GetEnumerator
    End Function

    ''' <summary>
    ''' Every row the table creates, including through NewRow, is built as _IMP_024Row. This is
    ''' why the DirectCast calls in this class succeed.
    ''' </summary>
    Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
      Return New _IMP_024Row(builder)
    End Function

    ''' <summary>
    ''' Reports the typed row class to the DataTable base, matching what NewRowFromBuilder
    ''' creates.
    ''' </summary>
    Protected Overrides Function GetRowType() As System.Type
      Return GetType(_IMP_024Row)
    End Function

    ''' <summary>
    ''' Arguments must follow the key order ChiavePadre, ChiaveCustom, Sys_NumArc, because Find
    ''' matches them by position against the primary key. Swapping two of them silently searches
    ''' for a different key. Returns Nothing when no row matches.
    ''' </summary>
    Public Overloads Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _IMP_024Row
      Return DirectCast(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _IMP_024Row)
    End Function

  End Class

  <System.Diagnostics.DebuggerStepThrough()>
  Partial Public Class _IMP_024Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' Friend access means rows are only created by the table through NewRowFromBuilder, so
    ''' Me.Table is always an _IMP_024DataTable here.
    ''' </summary>
    Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
      MyBase.New(rb)
      dtIMP_024 = DirectCast(Me.Table, _IMP_024DataTable)
    End Sub

    Public Property FLAG() As String
      Get
        ' Reads through the framework helper, passing the column name along with the raw cell
        ' value.
        Return GetFieldString(Of Object)(Me(dtIMP_024.FLAGColumn), dtIMP_024.FLAGColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        ' The table caps FLAG at 1 character, so a longer value is refused when it is stored.
        SetField(Of String)(Me(dtIMP_024.FLAGColumn), Value, dtIMP_024.FLAGColumn.ColumnName)
      End Set
    End Property

    Public Property DatVar() As String
      Get
        Return GetFieldString(Of Object)(Me(dtIMP_024.DatVarColumn), dtIMP_024.DatVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        ' The table caps DatVar at 6 characters, so a longer value is refused when it is stored.
        SetField(Of String)(Me(dtIMP_024.DatVarColumn), Value, dtIMP_024.DatVarColumn.ColumnName)
      End Set
    End Property

    Public Property OraVar() As String
      Get
        Return GetFieldString(Of Object)(Me(dtIMP_024.OraVarColumn), dtIMP_024.OraVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        ' The table caps OraVar at 4 characters, so a longer value is refused when it is stored.
        SetField(Of String)(Me(dtIMP_024.OraVarColumn), Value, dtIMP_024.OraVarColumn.ColumnName)
      End Set
    End Property

    Public Property FlagEdit() As String
      Get
        Return GetFieldString(Of Object)(Me(dtIMP_024.FlagEditColumn), dtIMP_024.FlagEditColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        ' The table caps FlagEdit at 1 character, so a longer value is refused when it is
        ' stored.
        SetField(Of String)(Me(dtIMP_024.FlagEditColumn), Value, dtIMP_024.FlagEditColumn.ColumnName)
      End Set
    End Property

  End Class

End Class
