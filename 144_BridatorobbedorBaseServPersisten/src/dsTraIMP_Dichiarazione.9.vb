Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
  Inherits DataSetBase

  Partial Public Class _IMP_016Row
    Inherits DataRowBase
    '
    '
    Public Property H_IrapT_River() As Decimal
      Get
        ' Every accessor dereferences dtIMP_016, so it must reference the owning
        ' _IMP_016DataTable before any property is read or written, or the call throws
        ' NullReferenceException. The plain getter always passes False for bolNegative.
        H_IrapT_River = Me.GetFieldDec(Me(dtIMP_016.H_IrapT_RiverColumn), dtIMP_016.H_IrapT_RiverColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        ' The column object picks the cell, and bridator name travels separately to SetField. Both
        ' must name the same column, or the value lands in one column while another name is
        ' reported.
        Me.SetField(Me(dtIMP_016.H_IrapT_RiverColumn), Value, dtIMP_016.H_IrapT_RiverColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This read-only overload forwards the caller's bolNegative to GetFieldDec. It changes only
    ''' how the stored value is read; writes still go through the parameterless setter.
    ''' </summary>
    Public ReadOnly Property H_IrapT_River(ByVal bolNegative As Boolean) As Decimal
      Get
        H_IrapT_River = Me.GetFieldDec(Me(dtIMP_016.H_IrapT_RiverColumn), dtIMP_016.H_IrapT_RiverColumn.ColumnName, bolNegative)
      End Get
    End Property
    '
    Public Property H_IrapT_EccRiv() As Decimal
      Get
        H_IrapT_EccRiv = Me.GetFieldDec(Me(dtIMP_016.H_IrapT_EccRivColumn), dtIMP_016.H_IrapT_EccRivColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(dtIMP_016.H_IrapT_EccRivColumn), Value, dtIMP_016.H_IrapT_EccRivColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Same pattern as H_IrapT_River: the plain getter fixes bolNegative to False, and this
    ''' overload lets the caller choose.
    ''' </summary>
    Public ReadOnly Property H_IrapT_EccRiv(ByVal bolNegative As Boolean) As Decimal
      Get
        H_IrapT_EccRiv = Me.GetFieldDec(Me(dtIMP_016.H_IrapT_EccRivColumn), dtIMP_016.H_IrapT_EccRivColumn.ColumnName, bolNegative)
      End Get
    End Property
    '
    Public Property H_IrapT_CreCorr() As Decimal
      Get
        H_IrapT_CreCorr = Me.GetFieldDec(Me(dtIMP_016.H_IrapT_CreCorrColumn), dtIMP_016.H_IrapT_CreCorrColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(dtIMP_016.H_IrapT_CreCorrColumn), Value, dtIMP_016.H_IrapT_CreCorrColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Same pattern as H_IrapT_River: the plain getter fixes bolNegative to False, and this
    ''' overload lets the caller choose.
    ''' </summary>
    Public ReadOnly Property H_IrapT_CreCorr(ByVal bolNegative As Boolean) As Decimal
      Get
        H_IrapT_CreCorr = Me.GetFieldDec(Me(dtIMP_016.H_IrapT_CreCorrColumn), dtIMP_016.H_IrapT_CreCorrColumn.ColumnName, bolNegative)
      End Get
    End Property
    '
    Public Property H_IrapT_EccCre() As Decimal
      Get
        H_IrapT_EccCre = Me.GetFieldDec(Me(dtIMP_016.H_IrapT_EccCreColumn), dtIMP_016.H_IrapT_EccCreColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(dtIMP_016.H_IrapT_EccCreColumn), Value, dtIMP_016.H_IrapT_EccCreColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Same pattern as H_IrapT_River: the plain getter fixes bolNegative to False, and this
    ''' overload lets the caller choose.
    ''' </summary>
    Public ReadOnly Property H_IrapT_EccCre(ByVal bolNegative As Boolean) As Decimal
      Get
        H_IrapT_EccCre = Me.GetFieldDec(Me(dtIMP_016.H_IrapT_EccCreColumn), dtIMP_016.H_IrapT_EccCreColumn.ColumnName, bolNegative)
      End Get
    End Property
    '
    Public Property ChkDiffArr() As String
      Get
        ' ChkDiffArr goes through GetFieldString rather than GetFieldDec, so it has no
        ' bolNegative overload.
        ChkDiffArr = Me.GetFieldString(Me(dtIMP_016.ChkDiffArrColumn), dtIMP_016.ChkDiffArrColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dtIMP_016.ChkDiffArrColumn), Value, dtIMP_016.ChkDiffArrColumn.ColumnName)
      End Set
    End Property
    '
    Public Property DicuiImpDiffArr() As Decimal
      Get
        DicuiImpDiffArr = Me.GetFieldDec(Me(dtIMP_016.DicuiImpDiffArrColumn), dtIMP_016.DicuiImpDiffArrColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(dtIMP_016.DicuiImpDiffArrColumn), Value, dtIMP_016.DicuiImpDiffArrColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The sign flag reaches GetFieldDec only through this overload; DicuiImpDiffArr without
    ''' arguments always reads with False.
    ''' </summary>
    Public ReadOnly Property DicuiImpDiffArr(ByVal bolNegative As Boolean) As Decimal
      Get
        DicuiImpDiffArr = Me.GetFieldDec(Me(dtIMP_016.DicuiImpDiffArrColumn), dtIMP_016.DicuiImpDiffArrColumn.ColumnName, bolNegative)
      End Get
    End Property
    '
    Public Property ImpDiffArr() As Decimal
      Get
        ImpDiffArr = Me.GetFieldDec(Me(dtIMP_016.ImpDiffArrColumn), dtIMP_016.ImpDiffArrColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(dtIMP_016.ImpDiffArrColumn), Value, dtIMP_016.ImpDiffArrColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The sign flag reaches GetFieldDec only through this overload; ImpDiffArr without arguments
    ''' always reads with False.
    ''' </summary>
    Public ReadOnly Property ImpDiffArr(ByVal bolNegative As Boolean) As Decimal
      Get
        ImpDiffArr = Me.GetFieldDec(Me(dtIMP_016.ImpDiffArrColumn), dtIMP_016.ImpDiffArrColumn.ColumnName, bolNegative)
      End Get
    End Property
    '
    Public Property Sys_NumArc() As String
      Get
        ' Sys_NumArc is read as a string, unlike Sys_Identity and Sys_NumDic, which go through
        ' GetFieldInt.
        Sys_NumArc = Me.GetFieldString(Me(dtIMP_016.Sys_NumArcColumn), dtIMP_016.Sys_NumArcColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dtIMP_016.Sys_NumArcColumn), Value, dtIMP_016.Sys_NumArcColumn.ColumnName)
      End Set
    End Property
    '
    Public Property Sys_Identity() As Integer
      Get
        ' Integer fields read through GetFieldInt and have no sign overload.
        Sys_Identity = Me.GetFieldInt(Me(dtIMP_016.Sys_IdentityColumn), dtIMP_016.Sys_IdentityColumn.ColumnName)
      End Get
      Set(ByVal Value As Integer)
        Me.SetField(Me(dtIMP_016.Sys_IdentityColumn), Value, dtIMP_016.Sys_IdentityColumn.ColumnName)
      End Set
    End Property
    '
    Public Property Sys_NumDic() As Integer
      Get
        Sys_NumDic = Me.GetFieldInt(Me(dtIMP_016.Sys_NumDicColumn), dtIMP_016.Sys_NumDicColumn.ColumnName)
      End Get
      Set(ByVal Value As Integer)
        Me.SetField(Me(dtIMP_016.Sys_NumDicColumn), Value, dtIMP_016.Sys_NumDicColumn.ColumnName)
      End Set
    End Property
  End Class

  <System.Diagnostics.DebuggerStepThrough()> _
  Partial Public Class _IMP_024DataTable
    Inherits DataTableBase
    Implements System.Collections.IEnumerable

    '
    ' COLUMNS
    '
    Private dcFLAG As DataColumn
    ''' <summary>
    ''' Each column field is assigned only in InitVars and stays Nothing until that runs.
    ''' </summary>
    Private dcDatVar As DataColumn
    Private dcOraVar As DataColumn
    Private dcFlagEdit As DataColumn
    Private dcChiavePadre As DataColumn
    Private dcChiaveCustom As DataColumn
    Private dcRipContab As DataColumn
    Private dcCalc_H As DataColumn
    Private dcCalcImpDifIrap As DataColumn
    Private dcH_Plus_Imp As DataColumn
    Private dcH_Plus_1 As DataColumn
    Private dcH_Plus_2 As DataColumn
    Private dcH_Plus_3 As DataColumn
    Private dcH_Plus_Res As DataColumn
    Private dcH_Plus_Irap As DataColumn
    Private dcH_1_Imp As DataColumn
    Private dcH_1_1 As DataColumn
    Private dcH_1_2 As DataColumn
    Private dcH_1_3 As DataColumn
    Private dcH_1_Res As DataColumn
    Private dcH_1_Irap As DataColumn
    Private dcH_2_Imp As DataColumn
    Private dcH_2_1 As DataColumn
    Private dcH_2_2 As DataColumn
    Private dcH_2_Res As DataColumn
    Private dcH_2_Irap As DataColumn
    Private dcH_3_Imp As DataColumn
    Private dcH_3_1 As DataColumn
    Private dcH_3_Res As DataColumn
    Private dcH_3_Irap As DataColumn
    Private dcH_Tot_Imp As DataColumn
    Private dcH_Tot_1 As DataColumn
    Private dcH_Tot_2 As DataColumn
    Private dcH_Tot_3 As DataColumn
    Private dcH_Tot_Res As DataColumn
    Private dcH_Tot_Irap As DataColumn
    Private dcH_Annota1 As DataColumn
    Private dcH_Annota2 As DataColumn
    Private dcAccImpDifIres As DataColumn
    Private dcCreImpDifIres As DataColumn
    Private dcCreImpDifIresPrec As DataColumn
    Private dcRivImpDifIres As DataColumn
    Private dcEccRivIres As DataColumn
    Private dcEccImpDifIres As DataColumn
    Private dcCreImpDifIrap As DataColumn
    Private dcCreImpDifIrapPrec As DataColumn
    Private dcRivImpDifIrap As DataColumn
    Private dcEccRivIrap As DataColumn
    Private dcEccImpDifIrap As DataColumn
    Private dcH_Plus_1_NoIrap As DataColumn
    Private dcH_1_1_NoIrap As DataColumn
    Private dcH_2_1_NoIrap As DataColumn
    Private dcH_Tot_1_NoIrap As DataColumn
    Private dcH_Plus_2_NoIrap As DataColumn
    Private dcH_1_2_NoIrap As DataColumn
    Private dcH_2_2_NoIrap As DataColumn
    Private dcH_3_2_NoIrap As DataColumn
    Private dcH_Tot_2_NoIrap As DataColumn
    Private dcH_Plus_Imp_NoIrap As DataColumn
    Private dcH_1_Imp_NoIrap As DataColumn
    Private dcH_2_Imp_NoIrap As DataColumn
    Private dcH_3_Imp_NoIrap As DataColumn
    Private dcH_Plus_NoIrap As DataColumn
    Private dcH_1_NoIrap As DataColumn
    Private dcH_Tot_NoIrap As DataColumn
    Private dcNoSoci_PagPer As DataColumn
    Private dcProf_PagPer As DataColumn
    Private dcCoCoCo_PagPer As DataColumn
    Private dcSocCoCoCo_PagPer As DataColumn
    Private dcChkDiffArr As DataColumn
    Private dcDicuiImpDiffArr As DataColumn
    Private dcImpDiffArr As DataColumn
    Private dcSys_NumArc As DataColumn
    Private dcSys_Identity As DataColumn
    Private dcSys_NumDic As DataColumn
    '
    Friend Sub New()
      MyBase.New("IMP_024")
      ' InitClass runs before the settings below, so anything it reads from them still sees
      ' their earlier values.
      InitClass()
      ' The database name and YearForDbUnico carry the same year and must change together.
      MyBase.NomeDatabase = "BNSTUDIO-2024"
      MyBase.YearForDbUnico = "2024"
      MyBase.Schema = ""
      MyBase.OrdineAggiornamento = 2
      MyBase.ProgramNs = "obbedor"
    End Sub
    '
    Friend Sub New(ByVal table As DataTable)
      ' Only the source table's name reaches the base constructor, and InitClass is not called
      ' here. InitVars is therefore useful on this path only once the table already holds every
      ' column it names.
      MyBase.New(table.TableName)
      '
      MyBase.NomeDatabase = "BNSTUDIO-2024"
      MyBase.YearForDbUnico = "2024"
      MyBase.Schema = ""
      MyBase.OrdineAggiornamento = 2
      MyBase.ProgramNs = "obbedor"
    End Sub
    '
    Friend Sub InitVars()
      '
      ' COLONNE
      dcFLAG = MyBase.Columns.Item("FLAG")
      ' Columns.Item returns Nothing for a name the table lacks, so a mistyped or dropped column
      ' leaves bridator field Nothing with no error here. The failure only shows when that field is
      ' first used. The lookup ignores letter case unless two columns differ only in case.
      dcDatVar = MyBase.Columns.Item("DatVar")
      dcOraVar = MyBase.Columns.Item("OraVar")
      dcFlagEdit = MyBase.Columns.Item("FlagEdit")
      dcChiavePadre = MyBase.Columns.Item("ChiavePadre")
      dcChiaveCustom = MyBase.Columns.Item("ChiaveCustom")
      dcRipContab = MyBase.Columns.Item("RipContab")
      dcCalc_H = MyBase.Columns.Item("Calc_H")
      dcCalcImpDifIrap = MyBase.Columns.Item("CalcImpDifIrap")
      dcH_Plus_Imp = MyBase.Columns.Item("H_Plus_Imp")
      dcH_Plus_1 = MyBase.Columns.Item("H_Plus_1")
      dcH_Plus_2 = MyBase.Columns.Item("H_Plus_2")
      dcH_Plus_3 = MyBase.Columns.Item("H_Plus_3")
      dcH_Plus_Res = MyBase.Columns.Item("H_Plus_Res")
      dcH_Plus_Irap = MyBase.Columns.Item("H_Plus_Irap")
      dcH_1_Imp = MyBase.Columns.Item("H_1_Imp")
      dcH_1_1 = MyBase.Columns.Item("H_1_1")
      dcH_1_2 = MyBase.Columns.Item("H_1_2")
      dcH_1_3 = MyBase.Columns.Item("H_1_3")
      dcH_1_Res = MyBase.Columns.Item("H_1_Res")
      dcH_1_Irap = MyBase.Columns.Item("H_1_Irap")
      dcH_2_Imp = MyBase.Columns.Item("H_2_Imp")
      dcH_2_1 = MyBase.Columns.Item("H_2_1")
      dcH_2_2 = MyBase.Columns.Item("H_2_2")
      dcH_2_Res = MyBase.Columns.Item("H_2_Res")
      dcH_2_Irap = MyBase.Columns.Item("H_2_Irap")
      dcH_3_Imp = MyBase.Columns.Item("H_3_Imp")
      dcH_3_1 = MyBase.Columns.Item("H_3_1")
      dcH_3_Res = MyBase.Columns.Item("H_3_Res")
      dcH_3_Irap = MyBase.Columns.Item("H_3_Irap")
      dcH_Tot_Imp = MyBase.Columns.Item("H_Tot_Imp")
      dcH_Tot_1 = MyBase.Columns.Item("H_Tot_1")
      dcH_Tot_2 = MyBase.Columns.Item("H_Tot_2")
      dcH_Tot_3 = MyBase.Columns.Item("H_Tot_3")
      dcH_Tot_Res = MyBase.Columns.Item("H_Tot_Res")
      dcH_Tot_Irap = MyBase.Columns.Item("H_Tot_Irap")
      dcH_Annota1 = MyBase.Columns.Item("H_Annota1")
      dcH_Annota2 = MyBase.Columns.Item("H_Annota2")
      dcAccImpDifIres = MyBase.Columns.Item("AccImpDifIres")
      dcCreImpDifIres = MyBase.Columns.Item("CreImpDifIres")
      dcCreImpDifIresPrec = MyBase.Columns.Item("CreImpDifIresPrec")
      dcRivImpDifIres = MyBase.Columns.Item("RivImpDifIres")
      dcEccRivIres = MyBase.Columns.Item("EccRivIres")
      dcEccImpDifIres = MyBase.Columns.Item("EccImpDifIres")
      dcCreImpDifIrap = MyBase.Columns.Item("CreImpDifIrap")
      dcCreImpDifIrapPrec = MyBase.Columns.Item("CreImpDifIrapPrec")
      dcRivImpDifIrap = MyBase.Columns.Item("RivImpDifIrap")
      dcEccRivIrap = MyBase.Columns.Item("EccRivIrap")
      dcEccImpDifIrap = MyBase.Columns.Item("EccImpDifIrap")
      dcH_Plus_1_NoIrap = MyBase.Columns.Item("H_Plus_1_NoIrap")
      dcH_1_1_NoIrap = MyBase.Columns.Item("H_1_1_NoIrap")
      dcH_2_1_NoIrap = MyBase.Columns.Item("H_2_1_NoIrap")
      dcH_Tot_1_NoIrap = MyBase.Columns.Item("H_Tot_1_NoIrap")
      dcH_Plus_2_NoIrap = MyBase.Columns.Item("H_Plus_2_NoIrap")
      dcH_1_2_NoIrap = MyBase.Columns.Item("H_1_2_NoIrap")
      dcH_2_2_NoIrap = MyBase.Columns.Item("H_2_2_NoIrap")
      dcH_3_2_NoIrap = MyBase.Columns.Item("H_3_2_NoIrap")
      dcH_Tot_2_NoIrap = MyBase.Columns.Item("H_Tot_2_NoIrap")
      dcH_Plus_Imp_NoIrap = MyBase.Columns.Item("H_Plus_Imp_NoIrap")
      dcH_1_Imp_NoIrap = MyBase.Columns.Item("H_1_Imp_NoIrap")
      dcH_2_Imp_NoIrap = MyBase.Columns.Item("H_2_Imp_NoIrap")
      dcH_3_Imp_NoIrap = MyBase.Columns.Item("H_3_Imp_NoIrap")
      dcH_Plus_NoIrap = MyBase.Columns.Item("H_Plus_NoIrap")
      dcH_1_NoIrap = MyBase.Columns.Item("H_1_NoIrap")
      dcH_Tot_NoIrap = MyBase.Columns.Item("H_Tot_NoIrap")
      dcNoSoci_PagPer = MyBase.Columns.Item("NoSoci_PagPer")
      dcProf_PagPer = MyBase.Columns.Item("Prof_PagPer")
      dcCoCoCo_PagPer = MyBase.Columns.Item("CoCoCo_PagPer")
      dcSocCoCoCo_PagPer = MyBase.Columns.Item("SocCoCoCo_PagPer")
      dcChkDiffArr = MyBase.Columns.Item("ChkDiffArr")
      dcDicuiImpDiffArr = MyBase.Columns.Item("DicuiImpDiffArr")
      ' ChkDiffArr, DicuiImpDiffArr and ImpDiffArr here share their names with the _IMP_016 row
      ' properties, so a rename must be made in both tables' schemas and lookups.
      dcImpDiffArr = MyBase.Columns.Item("ImpDiffArr")
      dcSys_NumArc = MyBase.Columns.Item("Sys_NumArc")
      dcSys_Identity = MyBase.Columns.Item("Sys_Identity")
      dcSys_NumDic = MyBase.Columns.Item("Sys_NumDic")
    End Sub
    '
  End Class

End Class
