Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Partial Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_034.Sys_IdentityColumn), dt750_034.Sys_IdentityColumn.ColumnName)
            End Get
            Set(value As Integer)
                MyBase.SetField(Me(dt750_034.Sys_IdentityColumn), value, dt750_034.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_034.Sys_NumDicColumn), dt750_034.Sys_NumDicColumn.ColumnName)
            End Get
            Set(value As Integer)
                MyBase.SetField(Me(dt750_034.Sys_NumDicColumn), value, dt750_034.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_035DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable

        Private dcFLAG As Global.System.Data.DataColumn

        Private dcDatVar As Global.System.Data.DataColumn

        Private dcOraVar As Global.System.Data.DataColumn

        Private dcFlagEdit As Global.System.Data.DataColumn

        Private dcChiavePadre As Global.System.Data.DataColumn

        Private dcChiaveCustom As Global.System.Data.DataColumn

        Private dcDicOrig As Global.System.Data.DataColumn

        Private dcCalc_X As Global.System.Data.DataColumn

        Private dcDatPre As Global.System.Data.DataColumn

        Private dcDataVer As Global.System.Data.DataColumn

        Private dcNumVer As Global.System.Data.DataColumn

        Private dcSalIrap As Global.System.Data.DataColumn

        Private dcAcc1Irap As Global.System.Data.DataColumn

        Private dcAcc2Irap As Global.System.Data.DataColumn

        Private dcImpSostQ49 As Global.System.Data.DataColumn

        Private dcAcc1Etica As Global.System.Data.DataColumn

        Private dcDirCamPrinc As Global.System.Data.DataColumn

        Private dcDirCamUniLoc As Global.System.Data.DataColumn

        Private dcDirCamTot As Global.System.Data.DataColumn

        Private dcIvaStuE As Global.System.Data.DataColumn

        Private dcIvaStuF As Global.System.Data.DataColumn

        Private dcIvaStuG As Global.System.Data.DataColumn

        Private dcIvaStu As Global.System.Data.DataColumn

        Private dcSalSostQ8 As Global.System.Data.DataColumn

        Private dcImpSostQ14 As Global.System.Data.DataColumn

        Private dcImpSostQ19 As Global.System.Data.DataColumn

        Private dcImpSostQ24 As Global.System.Data.DataColumn

        Private dcImpSostQ25c4 As Global.System.Data.DataColumn

        Private dcImpSostQ25c6 As Global.System.Data.DataColumn

        Private dcImpSostQ28 As Global.System.Data.DataColumn

        Private dcImpSostQ69_1 As Global.System.Data.DataColumn

        Private dcImpSosNoleggio As Global.System.Data.DataColumn

        Private dcImpSostQ92 As Global.System.Data.DataColumn

        Private dcImpSostQ93 As Global.System.Data.DataColumn

        Private dcSalSostT10 As Global.System.Data.DataColumn

        Private dcSalSostT29 As Global.System.Data.DataColumn

        Private dcSalSostT105T106 As Global.System.Data.DataColumn

        Private dcSalSostM17 As Global.System.Data.DataColumn

        Private dcSalSostM18 As Global.System.Data.DataColumn

        Private dcSostM_SezVII As Global.System.Data.DataColumn

        Private dcTotSaldo As Global.System.Data.DataColumn

        Private dcAcc2Etica As Global.System.Data.DataColumn

        Private dcAcc2IVAFE As Global.System.Data.DataColumn

        Private dcAcc2IVIE As Global.System.Data.DataColumn

        Private dcTot2Acc As Global.System.Data.DataColumn

        Private dcDirCamVersSede As Global.System.Data.DataColumn

        Private dcI_SalIrap As Global.System.Data.DataColumn

        Private dcI_Acc1Irap As Global.System.Data.DataColumn

        Private dcI_Acc2Irap As Global.System.Data.DataColumn

        Private dcI_ImpSostQ49 As Global.System.Data.DataColumn

        Private dcI_Acc1Etica As Global.System.Data.DataColumn

        Private dcI_DirCamPrinc As Global.System.Data.DataColumn

        Private dcI_DirCamUniLoc As Global.System.Data.DataColumn

        Private dcI_DirCamTot As Global.System.Data.DataColumn

        Private dcI_IvaStuE As Global.System.Data.DataColumn

        Private dcI_IvaStuF As Global.System.Data.DataColumn

        Private dcI_IvaStuG As Global.System.Data.DataColumn

        Private dcI_IvaStu As Global.System.Data.DataColumn

        Private dcI_SalSostQ8 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ14 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ19 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ24 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ25c4 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ25c6 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ28 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ69_1 As Global.System.Data.DataColumn

        Private dcI_ImpSosNoleggio As Global.System.Data.DataColumn

        Private dcI_ImpSostQ92 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ93 As Global.System.Data.DataColumn

        Private dcI_SalSostT10 As Global.System.Data.DataColumn

        Private dcI_SalSostT29 As Global.System.Data.DataColumn

        Private dcI_SalSostT105T106 As Global.System.Data.DataColumn

        Private dcI_SalSostM17 As Global.System.Data.DataColumn

        Private dcI_SalSostM18 As Global.System.Data.DataColumn

        Private dcI_SostM_SezVII As Global.System.Data.DataColumn

        Private dcI_EccVers09 As Global.System.Data.DataColumn

        Private dcI_EccVersVS As Global.System.Data.DataColumn

        Private dcI_EccVersTS As Global.System.Data.DataColumn

        Private dcI_EccVers50 As Global.System.Data.DataColumn

        Private dcI_TotSaldo As Global.System.Data.DataColumn

        Private dcI_Acc2Etica As Global.System.Data.DataColumn

        Private dcI_Acc2IVAFE As Global.System.Data.DataColumn

        Private dcI_Acc2IVIE As Global.System.Data.DataColumn

        Private dcI_Tot2Acc As Global.System.Data.DataColumn

        Private dcI_DirCamVersSede As Global.System.Data.DataColumn

        Private dcIrap_Comp As Global.System.Data.DataColumn

        Private dcT_Comp As Global.System.Data.DataColumn

        Private dcTSez7_Comp As Global.System.Data.DataColumn

        Private dcMSez7_Comp As Global.System.Data.DataColumn

        Private dcQSez3_Comp As Global.System.Data.DataColumn

        Private dcQSez4_Comp As Global.System.Data.DataColumn

        Private dcQSez6A_Comp As Global.System.Data.DataColumn

        Private dcQSez6BQ25c4_Comp As Global.System.Data.DataColumn

        Private dcQSez6BQ25c6_Comp As Global.System.Data.DataColumn

        Private dcQSez6BQ28_Comp As Global.System.Data.DataColumn

        Private dcEtica_Comp As Global.System.Data.DataColumn

        Private dcQSez20_Comp As Global.System.Data.DataColumn

        Private dcQSez23AB As Global.System.Data.DataColumn

        Private dcQSez23C As Global.System.Data.DataColumn

        Private dcEcc_Comp As Global.System.Data.DataColumn

        Private dcI_Irap_Comp As Global.System.Data.DataColumn

        Private dcI_T_Comp As Global.System.Data.DataColumn

        Private dcI_TSez7_Comp As Global.System.Data.DataColumn

        Private dcI_MSez7_Comp As Global.System.Data.DataColumn

        Private dcI_QSez3_Comp As Global.System.Data.DataColumn

        Private dcI_QSez4_Comp As Global.System.Data.DataColumn

        Private dcI_QSez6A_Comp As Global.System.Data.DataColumn

        Private dcI_QSez6BQ25c4_Comp As Global.System.Data.DataColumn

        Private dcI_QSez6BQ25c6_Comp As Global.System.Data.DataColumn

        Private dcI_QSez6BQ28_Comp As Global.System.Data.DataColumn

        Private dcI_Etica_Comp As Global.System.Data.DataColumn

        Private dcI_QSez20_Comp As Global.System.Data.DataColumn

        Private dcI_QSez23AB As Global.System.Data.DataColumn

        Private dcI_QSez23C As Global.System.Data.DataColumn

        Private dcI_Ecc_Comp As Global.System.Data.DataColumn

        Private dcSalIVAFE As Global.System.Data.DataColumn

        Private dcAcc1IVAFE As Global.System.Data.DataColumn

        Private dcSalIVIE As Global.System.Data.DataColumn

        Private dcAcc1IVIE As Global.System.Data.DataColumn

        Private dcQSez24Q102 As Global.System.Data.DataColumn

        Private dcIVAFE_Comp As Global.System.Data.DataColumn

        Private dcIVIE_Comp As Global.System.Data.DataColumn

        Private dcI_SalIVAFE As Global.System.Data.DataColumn

        Private dcI_Acc1IVAFE As Global.System.Data.DataColumn

        Private dcI_SalIVIE As Global.System.Data.DataColumn

        Private dcI_Acc1IVIE As Global.System.Data.DataColumn

        Private dcI_QSez24Q102 As Global.System.Data.DataColumn

        Private dcI_IVAFE_Comp As Global.System.Data.DataColumn

        Private dcI_IVIE_Comp As Global.System.Data.DataColumn

        Private dcX2Comp As Global.System.Data.DataColumn

        Private dcX4Comp As Global.System.Data.DataColumn

        Private dcX20Comp As Global.System.Data.DataColumn

        Private dcX23Comp As Global.System.Data.DataColumn

        Private dcI_X2Comp As Global.System.Data.DataColumn

        Private dcI_X20Comp As Global.System.Data.DataColumn

        Private dcI_X23Comp As Global.System.Data.DataColumn

        Private dcI_X4Comp As Global.System.Data.DataColumn

        Private dcImpSostQ96 As Global.System.Data.DataColumn

        Private dcImpSostQ97 As Global.System.Data.DataColumn

        Private dcImpSostQ101_1 As Global.System.Data.DataColumn

        Private dcImpSostQ101_2 As Global.System.Data.DataColumn

        Private dcImpSostQ105 As Global.System.Data.DataColumn

        Private dcSalSostT39 As Global.System.Data.DataColumn

        Private dcSalSostT105T106_II As Global.System.Data.DataColumn

        Private dcSalSostT107T108 As Global.System.Data.DataColumn

        Private dcSostM_SezVII_I As Global.System.Data.DataColumn

        Private dcI_ImpSostQ96 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ97 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ101_1 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ101_2 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ105 As Global.System.Data.DataColumn

        Private dcI_SalSostT39 As Global.System.Data.DataColumn

        Private dcI_SalSostT105T106_II As Global.System.Data.DataColumn

        Private dcI_SalSostT107T108 As Global.System.Data.DataColumn

        Private dcI_SostM_SezVII_I As Global.System.Data.DataColumn

        Private dcImpSost23_Q96 As Global.System.Data.DataColumn

        Private dcImpSost23_Q97 As Global.System.Data.DataColumn

        Private dcI_ImpSost23_Q96 As Global.System.Data.DataColumn

        Private dcI_ImpSost23_Q97 As Global.System.Data.DataColumn

        Private dcImpSostQ92Sup3_2 As Global.System.Data.DataColumn

        Private dcImpSostQ93Sup3_2 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ92Sup3_2 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ93Sup3_2 As Global.System.Data.DataColumn

        Private dcSys_NumArc As Global.System.Data.DataColumn

        Private dcSys_Identity As Global.System.Data.DataColumn

        Private dcSys_NumDic As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("750_035")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 3
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 3
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcDicOrig = MyBase.Columns("DicOrig")
            Me.dcCalc_X = MyBase.Columns("Calc_X")
            Me.dcDatPre = MyBase.Columns("DatPre")
            Me.dcDataVer = MyBase.Columns("DataVer")
            Me.dcNumVer = MyBase.Columns("NumVer")
            Me.dcSalIrap = MyBase.Columns("SalIrap")
            Me.dcAcc1Irap = MyBase.Columns("Acc1Irap")
            Me.dcAcc2Irap = MyBase.Columns("Acc2Irap")
            Me.dcImpSostQ49 = MyBase.Columns("ImpSostQ49")
            Me.dcAcc1Etica = MyBase.Columns("Acc1Etica")
            Me.dcDirCamPrinc = MyBase.Columns("DirCamPrinc")
            Me.dcDirCamUniLoc = MyBase.Columns("DirCamUniLoc")
            Me.dcDirCamTot = MyBase.Columns("DirCamTot")
            Me.dcIvaStuE = MyBase.Columns("IvaStuE")
            Me.dcIvaStuF = MyBase.Columns("IvaStuF")
            Me.dcIvaStuG = MyBase.Columns("IvaStuG")
            Me.dcIvaStu = MyBase.Columns("IvaStu")
            Me.dcSalSostQ8 = MyBase.Columns("SalSostQ8")
            Me.dcImpSostQ14 = MyBase.Columns("ImpSostQ14")
            Me.dcImpSostQ19 = MyBase.Columns("ImpSostQ19")
            Me.dcImpSostQ24 = MyBase.Columns("ImpSostQ24")
            Me.dcImpSostQ25c4 = MyBase.Columns("ImpSostQ25c4")
            Me.dcImpSostQ25c6 = MyBase.Columns("ImpSostQ25c6")
            Me.dcImpSostQ28 = MyBase.Columns("ImpSostQ28")
            Me.dcImpSostQ69_1 = MyBase.Columns("ImpSostQ69_1")
            Me.dcImpSosNoleggio = MyBase.Columns("ImpSosNoleggio")
            Me.dcImpSostQ92 = MyBase.Columns("ImpSostQ92")
            Me.dcImpSostQ93 = MyBase.Columns("ImpSostQ93")
            Me.dcSalSostT10 = MyBase.Columns("SalSostT10")
            Me.dcSalSostT29 = MyBase.Columns("SalSostT29")
            Me.dcSalSostT105T106 = MyBase.Columns("SalSostT105T106")
            Me.dcSalSostM17 = MyBase.Columns("SalSostM17")
            Me.dcSalSostM18 = MyBase.Columns("SalSostM18")
            Me.dcSostM_SezVII = MyBase.Columns("SostM_SezVII")
            Me.dcTotSaldo = MyBase.Columns("TotSaldo")
            Me.dcAcc2Etica = MyBase.Columns("Acc2Etica")
            Me.dcAcc2IVAFE = MyBase.Columns("Acc2IVAFE")
            Me.dcAcc2IVIE = MyBase.Columns("Acc2IVIE")
            Me.dcTot2Acc = MyBase.Columns("Tot2Acc")
            Me.dcDirCamVersSede = MyBase.Columns("DirCamVersSede")
            Me.dcI_SalIrap = MyBase.Columns("I_SalIrap")
            Me.dcI_Acc1Irap = MyBase.Columns("I_Acc1Irap")
            Me.dcI_Acc2Irap = MyBase.Columns("I_Acc2Irap")
            Me.dcI_ImpSostQ49 = MyBase.Columns("I_ImpSostQ49")
            Me.dcI_Acc1Etica = MyBase.Columns("I_Acc1Etica")
            Me.dcI_DirCamPrinc = MyBase.Columns("I_DirCamPrinc")
            Me.dcI_DirCamUniLoc = MyBase.Columns("I_DirCamUniLoc")
            Me.dcI_DirCamTot = MyBase.Columns("I_DirCamTot")
            Me.dcI_IvaStuE = MyBase.Columns("I_IvaStuE")
            Me.dcI_IvaStuF = MyBase.Columns("I_IvaStuF")
            Me.dcI_IvaStuG = MyBase.Columns("I_IvaStuG")
            Me.dcI_IvaStu = MyBase.Columns("I_IvaStu")
            Me.dcI_SalSostQ8 = MyBase.Columns("I_SalSostQ8")
            Me.dcI_ImpSostQ14 = MyBase.Columns("I_ImpSostQ14")
            Me.dcI_ImpSostQ19 = MyBase.Columns("I_ImpSostQ19")
            Me.dcI_ImpSostQ24 = MyBase.Columns("I_ImpSostQ24")
            Me.dcI_ImpSostQ25c4 = MyBase.Columns("I_ImpSostQ25c4")
            Me.dcI_ImpSostQ25c6 = MyBase.Columns("I_ImpSostQ25c6")
            Me.dcI_ImpSostQ28 = MyBase.Columns("I_ImpSostQ28")
            Me.dcI_ImpSostQ69_1 = MyBase.Columns("I_ImpSostQ69_1")
            Me.dcI_ImpSosNoleggio = MyBase.Columns("I_ImpSosNoleggio")
            Me.dcI_ImpSostQ92 = MyBase.Columns("I_ImpSostQ92")
            Me.dcI_ImpSostQ93 = MyBase.Columns("I_ImpSostQ93")
            Me.dcI_SalSostT10 = MyBase.Columns("I_SalSostT10")
            Me.dcI_SalSostT29 = MyBase.Columns("I_SalSostT29")
            Me.dcI_SalSostT105T106 = MyBase.Columns("I_SalSostT105T106")
            Me.dcI_SalSostM17 = MyBase.Columns("I_SalSostM17")
            Me.dcI_SalSostM18 = MyBase.Columns("I_SalSostM18")
            Me.dcI_SostM_SezVII = MyBase.Columns("I_SostM_SezVII")
            Me.dcI_EccVers09 = MyBase.Columns("I_EccVers09")
            Me.dcI_EccVersVS = MyBase.Columns("I_EccVersVS")
            Me.dcI_EccVersTS = MyBase.Columns("I_EccVersTS")
            Me.dcI_EccVers50 = MyBase.Columns("I_EccVers50")
            Me.dcI_TotSaldo = MyBase.Columns("I_TotSaldo")
            Me.dcI_Acc2Etica = MyBase.Columns("I_Acc2Etica")
            Me.dcI_Acc2IVAFE = MyBase.Columns("I_Acc2IVAFE")
            Me.dcI_Acc2IVIE = MyBase.Columns("I_Acc2IVIE")
            Me.dcI_Tot2Acc = MyBase.Columns("I_Tot2Acc")
            Me.dcI_DirCamVersSede = MyBase.Columns("I_DirCamVersSede")
            Me.dcIrap_Comp = MyBase.Columns("Irap_Comp")
            Me.dcT_Comp = MyBase.Columns("T_Comp")
            Me.dcTSez7_Comp = MyBase.Columns("TSez7_Comp")
            Me.dcMSez7_Comp = MyBase.Columns("MSez7_Comp")
            Me.dcQSez3_Comp = MyBase.Columns("QSez3_Comp")
            Me.dcQSez4_Comp = MyBase.Columns("QSez4_Comp")
            Me.dcQSez6A_Comp = MyBase.Columns("QSez6A_Comp")
            Me.dcQSez6BQ25c4_Comp = MyBase.Columns("QSez6BQ25c4_Comp")
            Me.dcQSez6BQ25c6_Comp = MyBase.Columns("QSez6BQ25c6_Comp")
            Me.dcQSez6BQ28_Comp = MyBase.Columns("QSez6BQ28_Comp")
            Me.dcEtica_Comp = MyBase.Columns("Etica_Comp")
            Me.dcQSez20_Comp = MyBase.Columns("QSez20_Comp")
            Me.dcQSez23AB = MyBase.Columns("QSez23AB")
            Me.dcQSez23C = MyBase.Columns("QSez23C")
            Me.dcEcc_Comp = MyBase.Columns("Ecc_Comp")
            Me.dcI_Irap_Comp = MyBase.Columns("I_Irap_Comp")
            Me.dcI_T_Comp = MyBase.Columns("I_T_Comp")
            Me.dcI_TSez7_Comp = MyBase.Columns("I_TSez7_Comp")
            Me.dcI_MSez7_Comp = MyBase.Columns("I_MSez7_Comp")
            Me.dcI_QSez3_Comp = MyBase.Columns("I_QSez3_Comp")
            Me.dcI_QSez4_Comp = MyBase.Columns("I_QSez4_Comp")
            Me.dcI_QSez6A_Comp = MyBase.Columns("I_QSez6A_Comp")
            Me.dcI_QSez6BQ25c4_Comp = MyBase.Columns("I_QSez6BQ25c4_Comp")
            Me.dcI_QSez6BQ25c6_Comp = MyBase.Columns("I_QSez6BQ25c6_Comp")
            Me.dcI_QSez6BQ28_Comp = MyBase.Columns("I_QSez6BQ28_Comp")
            Me.dcI_Etica_Comp = MyBase.Columns("I_Etica_Comp")
            Me.dcI_QSez20_Comp = MyBase.Columns("I_QSez20_Comp")
            Me.dcI_QSez23AB = MyBase.Columns("I_QSez23AB")
            Me.dcI_QSez23C = MyBase.Columns("I_QSez23C")
            Me.dcI_Ecc_Comp = MyBase.Columns("I_Ecc_Comp")
            Me.dcSalIVAFE = MyBase.Columns("SalIVAFE")
            Me.dcAcc1IVAFE = MyBase.Columns("Acc1IVAFE")
            Me.dcSalIVIE = MyBase.Columns("SalIVIE")
            Me.dcAcc1IVIE = MyBase.Columns("Acc1IVIE")
            Me.dcQSez24Q102 = MyBase.Columns("QSez24Q102")
            Me.dcIVAFE_Comp = MyBase.Columns("IVAFE_Comp")
            Me.dcIVIE_Comp = MyBase.Columns("IVIE_Comp")
            Me.dcI_SalIVAFE = MyBase.Columns("I_SalIVAFE")
            Me.dcI_Acc1IVAFE = MyBase.Columns("I_Acc1IVAFE")
            Me.dcI_SalIVIE = MyBase.Columns("I_SalIVIE")
            Me.dcI_Acc1IVIE = MyBase.Columns("I_Acc1IVIE")
            Me.dcI_QSez24Q102 = MyBase.Columns("I_QSez24Q102")
            Me.dcI_IVAFE_Comp = MyBase.Columns("I_IVAFE_Comp")
            Me.dcI_IVIE_Comp = MyBase.Columns("I_IVIE_Comp")
            Me.dcX2Comp = MyBase.Columns("X2Comp")
            Me.dcX4Comp = MyBase.Columns("X4Comp")
            Me.dcX20Comp = MyBase.Columns("X20Comp")
            Me.dcX23Comp = MyBase.Columns("X23Comp")
            Me.dcI_X2Comp = MyBase.Columns("I_X2Comp")
            Me.dcI_X20Comp = MyBase.Columns("I_X20Comp")
            Me.dcI_X23Comp = MyBase.Columns("I_X23Comp")
            Me.dcI_X4Comp = MyBase.Columns("I_X4Comp")
            Me.dcImpSostQ96 = MyBase.Columns("ImpSostQ96")
            Me.dcImpSostQ97 = MyBase.Columns("ImpSostQ97")
            Me.dcImpSostQ101_1 = MyBase.Columns("ImpSostQ101_1")
            Me.dcImpSostQ101_2 = MyBase.Columns("ImpSostQ101_2")
            Me.dcImpSostQ105 = MyBase.Columns("ImpSostQ105")
            Me.dcSalSostT39 = MyBase.Columns("SalSostT39")
            Me.dcSalSostT105T106_II = MyBase.Columns("SalSostT105T106_II")
            Me.dcSalSostT107T108 = MyBase.Columns("SalSostT107T108")
            Me.dcSostM_SezVII_I = MyBase.Columns("SostM_SezVII_I")
            Me.dcI_ImpSostQ96 = MyBase.Columns("I_ImpSostQ96")
            Me.dcI_ImpSostQ97 = MyBase.Columns("I_ImpSostQ97")
            Me.dcI_ImpSostQ101_1 = MyBase.Columns("I_ImpSostQ101_1")
            Me.dcI_ImpSostQ101_2 = MyBase.Columns("I_ImpSostQ101_2")
            Me.dcI_ImpSostQ105 = MyBase.Columns("I_ImpSostQ105")
            Me.dcI_SalSostT39 = MyBase.Columns("I_SalSostT39")
            Me.dcI_SalSostT105T106_II = MyBase.Columns("I_SalSostT105T106_II")
            Me.dcI_SalSostT107T108 = MyBase.Columns("I_SalSostT107T108")
            Me.dcI_SostM_SezVII_I = MyBase.Columns("I_SostM_SezVII_I")
            Me.dcImpSost23_Q96 = MyBase.Columns("ImpSost23_Q96")
            Me.dcImpSost23_Q97 = MyBase.Columns("ImpSost23_Q97")
            Me.dcI_ImpSost23_Q96 = MyBase.Columns("I_ImpSost23_Q96")
            Me.dcI_ImpSost23_Q97 = MyBase.Columns("I_ImpSost23_Q97")
            Me.dcImpSostQ92Sup3_2 = MyBase.Columns("ImpSostQ92Sup3_2")
            Me.dcImpSostQ93Sup3_2 = MyBase.Columns("ImpSostQ93Sup3_2")
            Me.dcI_ImpSostQ92Sup3_2 = MyBase.Columns("I_ImpSostQ92Sup3_2")
            Me.dcI_ImpSostQ93Sup3_2 = MyBase.Columns("I_ImpSostQ93Sup3_2")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

    End Class

End Class
