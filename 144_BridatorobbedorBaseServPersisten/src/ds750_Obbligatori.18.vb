Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each accessor passes the helper both the cell and the column name. The name comes from
        ''' the DataColumn itself, so renaming a column needs no edit here.
        ''' </summary>
        Public Property NumRighiS45c15() As Short
            Get
                Return GetFieldShort(Me(dt750_027.NumRighiS45c15Column), dt750_027.NumRighiS45c15Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Of Short)(Me(dt750_027.NumRighiS45c15Column), value, dt750_027.NumRighiS45c15Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The parameterless getter always passes False for bolNegative. Callers that need True use
        ''' the read-only overload below, and writes always go through this property.
        ''' </summary>
        Public Property S45RecACEInn_Tot() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45RecACEInn_TotColumn), dt750_027.S45RecACEInn_TotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Of Long)(Me(dt750_027.S45RecACEInn_TotColumn), value, dt750_027.S45RecACEInn_TotColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overloads the same property by parameter. It has no setter, so it only changes how
        ''' the value is read. N26DiCui30Tra, N26DiCui60Tra and ReddImmEsSeq follow the same
        ''' pattern.
        ''' </summary>
        Public ReadOnly Property S45RecACEInn_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45RecACEInn_TotColumn), dt750_027.S45RecACEInn_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui30Tra() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N26DiCui30TraColumn), dt750_027.N26DiCui30TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Of Long)(Me(dt750_027.N26DiCui30TraColumn), value, dt750_027.N26DiCui30TraColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui30Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N26DiCui30TraColumn), dt750_027.N26DiCui30TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui60Tra() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N26DiCui60TraColumn), dt750_027.N26DiCui60TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Of Long)(Me(dt750_027.N26DiCui60TraColumn), value, dt750_027.N26DiCui60TraColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui60Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N26DiCui60TraColumn), dt750_027.N26DiCui60TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddImmEsSeq() As Long
            Get
                Return GetFieldlong(Me(dt750_027.ReddImmEsSeqColumn), dt750_027.ReddImmEsSeqColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Of Long)(Me(dt750_027.ReddImmEsSeqColumn), value, dt750_027.ReddImmEsSeqColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddImmEsSeq(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.ReddImmEsSeqColumn), dt750_027.ReddImmEsSeqColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Sys_ accessors have no bolNegative overload. The same three Sys_ names also appear
        ''' as columns of 750_034 below.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(Me(dt750_027.Sys_NumArcColumn), dt750_027.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_027.Sys_NumArcColumn), value, dt750_027.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(Me(dt750_027.Sys_IdentityColumn), dt750_027.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(Of Integer)(Me(dt750_027.Sys_IdentityColumn), value, dt750_027.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic() As Integer
            Get
                Return GetFieldInt(Me(dt750_027.Sys_NumDicColumn), dt750_027.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(Of Integer)(Me(dt750_027.Sys_NumDicColumn), value, dt750_027.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

    <DebuggerStepThrough()>
    Partial Public Class _750_034DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' There is one field per column of 750_034, and the order does not follow the X row
        ''' numbers. For example, the X20 and X19 fields come near the end.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_X As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcIniUtiCre As DataColumn
        ''' <summary>
        ''' The X rows do not share one suffix set. Only X1, X2, X14, X20, X24 and X25 carry Cred,
        ''' and X4, X4A, X5, X7, X15, X19 and X21 have no Comp.
        ''' </summary>
        Private dcX1_DI As DataColumn
        ''' <summary>
        ''' X1, X14, X24 and X25 each pair a _DI column with a _Da column named after another row
        ''' code (RT, RQ, RW).
        ''' </summary>
        Private dcX1_DaRT As DataColumn
        Private dcX1Debito As DataColumn
        Private dcX1Cred As DataColumn
        Private dcX1Ecc As DataColumn
        Private dcX1Rimb As DataColumn
        Private dcX1Comp As DataColumn
        Private dcX2Debito As DataColumn
        Private dcX2Cred As DataColumn
        Private dcX2Ecc As DataColumn
        Private dcX2Rimb As DataColumn
        Private dcX2Comp As DataColumn
        Private dcX3Debito As DataColumn
        Private dcX3Ecc As DataColumn
        Private dcX3Rimb As DataColumn
        Private dcX3Comp As DataColumn
        Private dcX4Debito As DataColumn
        Private dcX4Ecc As DataColumn
        Private dcX4Rimb As DataColumn
        Private dcX4ADebito As DataColumn
        Private dcX4AEcc As DataColumn
        Private dcX4ARimb As DataColumn
        Private dcX5Debito As DataColumn
        Private dcX5Ecc As DataColumn
        Private dcX5Rimb As DataColumn
        Private dcX6Debito As DataColumn
        Private dcX6Ecc As DataColumn
        Private dcX6Rimb As DataColumn
        Private dcX6Comp As DataColumn
        Private dcX7Debito As DataColumn
        Private dcX7Ecc As DataColumn
        Private dcX7Rimb As DataColumn
        Private dcX8Debito As DataColumn
        Private dcX8Ecc As DataColumn
        Private dcX8Rimb As DataColumn
        Private dcX8Comp As DataColumn
        Private dcX9Debito As DataColumn
        Private dcX9Ecc As DataColumn
        Private dcX9Rimb As DataColumn
        Private dcX9Comp As DataColumn
        Private dcX10Debito As DataColumn
        Private dcX10Ecc As DataColumn
        Private dcX10Rimb As DataColumn
        Private dcX10Comp As DataColumn
        Private dcX11Debito As DataColumn
        Private dcX11Ecc As DataColumn
        Private dcX11Rimb As DataColumn
        Private dcX11Comp As DataColumn
        Private dcX12Debito As DataColumn
        Private dcX12Ecc As DataColumn
        Private dcX12Rimb As DataColumn
        Private dcX12Comp As DataColumn
        Private dcX13Debito As DataColumn
        Private dcX13Ecc As DataColumn
        Private dcX13Rimb As DataColumn
        Private dcX13Comp As DataColumn
        Private dcX14_DI As DataColumn
        Private dcX14_DaRQ As DataColumn
        Private dcX14Debito As DataColumn
        Private dcX14Cred As DataColumn
        Private dcX14Ecc As DataColumn
        Private dcX14Rimb As DataColumn
        Private dcX14Comp As DataColumn
        Private dcX15Debito As DataColumn
        Private dcX15Ecc As DataColumn
        Private dcX15Rimb As DataColumn
        Private dcX16Debito As DataColumn
        Private dcX16Ecc As DataColumn
        Private dcX16Rimb As DataColumn
        Private dcX16Comp As DataColumn
        Private dcX17Debito As DataColumn
        Private dcX17Ecc As DataColumn
        Private dcX17Rimb As DataColumn
        Private dcX17Comp As DataColumn
        Private dcX18Debito As DataColumn
        Private dcX18Ecc As DataColumn
        Private dcX18Rimb As DataColumn
        Private dcX18Comp As DataColumn
        Private dcX21Debito As DataColumn
        Private dcX21Ecc As DataColumn
        Private dcX21Rimb As DataColumn
        Private dcX24_DI As DataColumn
        Private dcX24_DaRW As DataColumn
        Private dcX24Debito As DataColumn
        Private dcX24Cred As DataColumn
        Private dcX24Ecc As DataColumn
        Private dcX24Rimb As DataColumn
        Private dcX24Comp As DataColumn
        Private dcX25_DI As DataColumn
        Private dcX25_DaRW As DataColumn
        Private dcX25Debito As DataColumn
        Private dcX25Cred As DataColumn
        Private dcX25Ecc As DataColumn
        Private dcX25Rimb As DataColumn
        Private dcX25Comp As DataColumn
        Private dcSezIITotComp As DataColumn
        Private dcNumRighi_SezII As DataColumn
        Private dcUtiCreQuaRQ As DataColumn
        Private dcUtiCreAltri_I As DataColumn
        Private dcUtiCreAltri_III As DataColumn
        Private dcModCompInt As DataColumn
        Private dcSezII_EccCre As DataColumn
        Private dcSezII_Rimb As DataColumn
        Private dcX35EsoneroGar As DataColumn
        Private dcX35Firma As DataColumn
        Private dcX35Interpello As DataColumn
        Private dcX35_A As DataColumn
        Private dcX35_B As DataColumn
        Private dcX35_C As DataColumn
        Private dcX35Firma_2 As DataColumn
        Private dcNumModSezIV As DataColumn
        Private dcTotSez_IV As DataColumn
        Private dcX51Ecc As DataColumn
        Private dcX51DiCui As DataColumn
        Private dcX51Rit As DataColumn
        Private dcX51CreRimb As DataColumn
        Private dcX51CreUt As DataColumn
        Private dcIrap_Cred As DataColumn
        Private dcIrap_Ecc As DataColumn
        Private dcIrap_Rimb As DataColumn
        Private dcIrap_Comp As DataColumn
        Private dcRipTributi As DataColumn
        Private dcTotCreF24_RX As DataColumn
        Private dcTotCreF24_IQ As DataColumn
        Private dcIS90 As DataColumn
        Private dcTotCreF24 As DataColumn
        Private dcImpSosRidEsPrec As DataColumn
        Private dcImpSosRidEsCorr As DataColumn
        Private dcImpSosRidRate As DataColumn
        Private dcFlagUtiCre As DataColumn
        Private dcSalIrap As DataColumn
        Private dcAcc1Irap As DataColumn
        Private dcImpSostQ49 As DataColumn
        Private dcAcc1Etica As DataColumn
        Private dcSalIVAFE As DataColumn
        Private dcAcc1IVAFE As DataColumn
        Private dcSalIVIE As DataColumn
        Private dcAcc1IVIE As DataColumn
        Private dcDirCamPrinc As DataColumn
        Private dcDirCamUniLoc As DataColumn
        Private dcDirCamTot As DataColumn
        Private dcIvaStuE As DataColumn
        Private dcIvaStuF As DataColumn
        Private dcIvaStuG As DataColumn
        Private dcIvaStu As DataColumn
        Private dcSalSostQ8 As DataColumn
        Private dcImpSostQ14 As DataColumn
        Private dcImpSostQ19Man As DataColumn
        Private dcImpSostQ19 As DataColumn
        Private dcImpSostQ24 As DataColumn
        Private dcImpSostQ25c4 As DataColumn
        Private dcImpSostQ25c6 As DataColumn
        Private dcImpSostQ28 As DataColumn
        Private dcImpSostQ69_1 As DataColumn
        Private dcImpSosNoleggio As DataColumn
        Private dcImpSostQ97 As DataColumn
        Private dcImpSostQ98 As DataColumn
        Private dcDataScad As DataColumn
        Private dcImpAdegEsIni_Giu As DataColumn
        Private dcSalSostT10 As DataColumn
        Private dcSalSostT29 As DataColumn
        Private dcSalSostT39 As DataColumn
        Private dcSalSostT105T106_II As DataColumn
        Private dcSalSostT107T108 As DataColumn
        Private dcImpUtiliAssogRM As DataColumn
        Private dcSalSostM17 As DataColumn
        Private dcSalSostM18 As DataColumn
        Private dcSostM_SezVII As DataColumn
        Private dcSostM_SezVII_I As DataColumn
        Private dcImpSost20_Q14_5 As DataColumn
        Private dcImpSost20_Q92_5 As DataColumn
        Private dcImpSost20_Q93_5 As DataColumn
        Private dcImpSost21_Q14_4 As DataColumn
        Private dcImpSost22_Q14_3 As DataColumn
        Private dcImpSost22_Q19_3 As DataColumn
        Private dcImpSost22_Q19_3Rid As DataColumn
        Private dcImpSost22_Q24_3 As DataColumn
        Private dcImpSost22_Q92_III As DataColumn
        Private dcImpSost22_Q93_3 As DataColumn
        Private dcImpSost22_Q100_3 As DataColumn
        Private dcImpSost22_Q110_3 As DataColumn
        Private dcTotSaldo As DataColumn
        Private dcTotCreDimI As DataColumn
        Private dcTotVersI As DataColumn
        Private dcAcc2Irap As DataColumn
        Private dcAcc2Etica As DataColumn
        Private dcAcc2IVAFE As DataColumn
        Private dcAcc2IVIE As DataColumn
        Private dcAcc2Cripto As DataColumn
        Private dcTot2Acc As DataColumn
        Private dcTotCreDimII As DataColumn
        Private dcTotVersII As DataColumn
        Private dcTotVers As DataColumn
        Private dcImpSost21_Q14_5 As DataColumn
        Private dcImpSost22_Q14_4 As DataColumn
        Private dcImpSost22_Q14_5 As DataColumn
        Private dcImpSost22_Q92_5 As DataColumn
        Private dcImpSost22_Q92_6 As DataColumn
        Private dcImpSost22_Q93_5 As DataColumn
        Private dcImpSost22_Q93_6 As DataColumn
        Private dcImpSost22_Q110_5 As DataColumn
        Private dcImpSost22_Q110_6 As DataColumn
        Private dcImpSost23_Q14_3 As DataColumn
        Private dcImpSost23_Q14_4 As DataColumn
        Private dcImpSost23_Q14_5 As DataColumn
        Private dcImpSost23_Q19_3 As DataColumn
        Private dcImpSost23_Q19_3Rid As DataColumn
        Private dcImpSost23_Q24_3 As DataColumn
        Private dcImpSost23_RM_3NovNew As DataColumn
        Private dcImpSost23_RT_3NovNew As DataColumn
        Private dcImpSost23_RT_3GiuNew As DataColumn
        Private dcImpSosResidua As DataColumn
        Private dcAnnotazioni As DataColumn
        Private dcCalc_Cam As DataColumn
        Private dcTipoSez As DataColumn
        Private dcCodEnteLoc As DataColumn
        Private dcPercMagg As DataColumn
        Private dcImpMagg As DataColumn
        Private dcTipoSogg As DataColumn
        Private dcTipoCateg As DataColumn
        Private dcConfFatt As DataColumn
        Private dcCalc_Fatt As DataColumn
        Private dcE_Fatturato As DataColumn
        Private dcIscritto As DataColumn
        Private dcIscrittoREA As DataColumn
        Private dcDirCamDovuto As DataColumn
        Private dcDirCamVers As DataColumn
        Private dcNumUniLoc As DataColumn
        Private dcDirCamDovLoc As DataColumn
        Private dcDirCamVersSede As DataColumn
        Private dcDirCamAnnoRif As DataColumn
        Private dcDirAnnuo As DataColumn
        Private dcDirAnnuoTot As DataColumn
        Private dcPagato As DataColumn
        ''' <summary>
        ''' The columns ending in P and those ending in D repeat much of the same totals layout
        ''' (SalIrap, Acc1Irap, SalAltreImp, TotSal, TotCreDimI, TotVersI and the second-instalment
        ''' totals). The D group adds IvaParD, IvaStuD and TotMagStudiD.
        ''' </summary>
        Private dcSalIrapP As DataColumn
        Private dcAcc1IrapP As DataColumn
        Private dcSalAltreImpP As DataColumn
        Private dcTotSalP As DataColumn
        Private dcTotCreDimIP As DataColumn
        Private dcTotVersIP As DataColumn
        Private dcAcc2IrapP As DataColumn
        Private dcAcc2EticaP As DataColumn
        Private dcTot2AccP As DataColumn
        Private dcTotCreDimIIP As DataColumn
        Private dcTotVersIIP As DataColumn
        Private dcTotVersP As DataColumn
        Private dcSalIrapD As DataColumn
        Private dcAcc1IrapD As DataColumn
        Private dcIvaParD As DataColumn
        Private dcIvaStuD As DataColumn
        Private dcTotMagStudiD As DataColumn
        Private dcSalAltreImpD As DataColumn
        Private dcTotSalD As DataColumn
        Private dcTotCreDimID As DataColumn
        Private dcTotVersID As DataColumn
        Private dcAcc2IrapD As DataColumn
        Private dcAcc2EticaD As DataColumn
        Private dcTot2AccD As DataColumn
        Private dcTotCreDimIID As DataColumn
        Private dcTotVersIID As DataColumn
        Private dcTotVersD As DataColumn
        Private dcSaldoDebCred As DataColumn
        Private dcIva_No241 As DataColumn
        Private dcIva_NoVistoConf As DataColumn
        Private dcCreImp As DataColumn
        Private dcIR30 As DataColumn
        Private dcPrato As DataColumn
        Private dcW2_CalcCredIRES As DataColumn
        Private dcW_CalcCredIRES As DataColumn
        Private dcW8_CalcCredIRES As DataColumn
        Private dcTipoCalcolo As DataColumn
        Private dcCalc_RavvAcc As DataColumn
        Private dcIAccIrap_Prec As DataColumn
        Private dcIIAccIrap_Prec As DataColumn
        Private dcIAccIrapVers_Prec As DataColumn
        Private dcIIAccIrapVers_Prec As DataColumn
        Private dcIAccIrap_Ric As DataColumn
        Private dcIIAccIrap_Ric As DataColumn
        Private dcR_IAccIrap_Prec As DataColumn
        Private dcR_IIAccIrap_Prec As DataColumn
        Private dcImpSostQ96 As DataColumn
        Private dcImpSost24_Q96 As DataColumn
        Private dcImpSost24_Q97 As DataColumn
        Private dcImpSost23_Q92Min3_3 As DataColumn
        Private dcImpSost23_Q92Sup3_5 As DataColumn
        Private dcImpSost23_Q92Sup3_6 As DataColumn
        Private dcImpSost23_Q93Min3_3 As DataColumn
        Private dcImpSost23_Q93Sup3_5 As DataColumn
        Private dcImpSost23_Q93Sup3_6 As DataColumn
        Private dcImpSost24_Q14_2 As DataColumn
        Private dcImpSost24_Q14_3 As DataColumn
        Private dcImpSost24_Q14_4 As DataColumn
        Private dcImpSost24_Q14_5 As DataColumn
        Private dcImpSost24_Q19_2 As DataColumn
        Private dcImpSost24_Q19_2Rid As DataColumn
        Private dcImpSost24_Q19_3 As DataColumn
        Private dcImpSost24_Q19_3Rid As DataColumn
        Private dcImpSost24_Q24_2 As DataColumn
        Private dcImpSost24_Q24_3 As DataColumn
        Private dcImpSost24_RM_3Nov As DataColumn
        Private dcImpSost24_RM_2Giu As DataColumn
        Private dcImpSost24_RM_3Giu As DataColumn
        Private dcImpSost24_RT105 As DataColumn
        Private dcImpSost24_RT107 As DataColumn
        Private dcImpAdegEsIni As DataColumn
        Private dcX20Debito As DataColumn
        Private dcX20Cred As DataColumn
        Private dcX20Ecc As DataColumn
        Private dcX20Rimb As DataColumn
        Private dcX20Comp As DataColumn
        Private dcImpCripto As DataColumn
        Private dcAcc1Cripto As DataColumn
        Private dcImpSost23_Q14_2 As DataColumn
        Private dcImpSost23_Q19_2 As DataColumn
        Private dcImpSost23_Q19_2Rid As DataColumn
        Private dcImpSost23_Q24_2 As DataColumn
        Private dcDaVers23_RM_Nov_2 As DataColumn
        Private dcDaVers23_RT105_Nov_2 As DataColumn
        Private dcDaVers23_RT107_Set_2 As DataColumn
        Private dcImpSost23_Q92_2 As DataColumn
        Private dcImpSost23_Q92_3 As DataColumn
        Private dcImpSost23_Q93_2 As DataColumn
        Private dcImpSost23_Q93_3 As DataColumn
        Private dcImpSost23_Q92_4 As DataColumn
        Private dcImpSost23_Q93_4 As DataColumn
        Private dcX19Debito As DataColumn
        Private dcX19Ecc As DataColumn
        Private dcX19Rimb As DataColumn
        ''' <summary>
        ''' Sys_NumArc, Sys_Identity and Sys_NumDic are also exposed by the 750_027 row above.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Because this constructor is Friend, only code in this assembly can create the table. It
        ''' fixes the table name and builds the columns through InitClass before the base properties
        ''' are assigned.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_034")
            InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            ' Both constructors assign the same values to the same properties. A change to one
            ' must be copied to the other, or tables built through different paths will disagree.
            OrdineAggiornamento = 2
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the name is taken from the given table. Bridator columns and rows are not copied, and
        ''' InitClass is not called here, so this constructor leaves the column fields unset.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 2
            ProgramNs = "obbedor"
        End Sub

    End Class

End Class
