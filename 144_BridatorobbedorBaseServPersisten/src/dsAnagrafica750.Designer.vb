'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Private dt750_001 As _750_001DataTable

    Private dt750_088 As _750_088DataTable

    Private drl750_001750_088 As Global.System.Data.DataRelation

    Public Sub New()
        MyBase.New()
        Me.InitClass()
    End Sub

    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (strSchema IsNot Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (ds.Tables("750_001") IsNot Nothing) Then
                Me.Tables.Add(New _750_001DataTable(ds.Tables("750_001")))
            End If
            If (ds.Tables("750_088") IsNot Nothing) Then
                Me.Tables.Add(New _750_088DataTable(ds.Tables("750_088")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        Me.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        Me.dt750_001 = CType(Me.Tables("750_001"), _750_001DataTable)
        If (Not (Me.dt750_001) Is Nothing) Then
            Me.dt750_001.InitVars()
        End If
        Me.dt750_088 = CType(Me.Tables("750_088"), _750_088DataTable)
        If (Not (Me.dt750_088) Is Nothing) Then
            Me.dt750_088.InitVars()
        End If
        Me.drl750_001750_088 = Me.Relations("750_001750_088")
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsAnagrafica750"
        Me.EnforceConstraints = True
        Me.dt750_001 = New _750_001DataTable()
        Me.Tables.Add(Me.dt750_001)
        Me.dt750_088 = New _750_088DataTable()
        Me.Tables.Add(Me.dt750_088)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("750_001750_088", New Global.System.Data.DataColumn() {Me._750_001.KeyDicColumn, Me._750_001.Sys_NumArcColumn}, New Global.System.Data.DataColumn() {Me._750_088.ChiavePadreColumn, Me._750_088.Sys_NumArcColumn})
        Me.dt750_088.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.drl750_001750_088 = New Global.System.Data.DataRelation("750_001750_088", New Global.System.Data.DataColumn() {Me._750_001.KeyDicColumn, Me._750_001.Sys_NumArcColumn}, New Global.System.Data.DataColumn() {Me._750_088.ChiavePadreColumn, Me._750_088.Sys_NumArcColumn})
        Me.Relations.Add(Me.drl750_001750_088)
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As Type) As Framework.Base.Serv_DefBase.DataTableBase
        Dim t As Data.DataTable
        For Each t In Tables
            If Object.Equals(t.GetType, objtype) Then
                Return CType(t, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_001() As _750_001DataTable
        Get
            Return Me.dt750_001
        End Get
    End Property

    Public ReadOnly Property _750_088() As _750_088DataTable
        Get
            Return Me.dt750_088
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAnagrafica750 = CType(MyBase.Clone, dsAnagrafica750)
        cln.InitVars()
        Return cln
    End Function

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_001DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable

        Private dcFLAG As Global.System.Data.DataColumn

        Private dcDatVar As Global.System.Data.DataColumn

        Private dcOraVar As Global.System.Data.DataColumn

        Private dcFlagEdit As Global.System.Data.DataColumn

        Private dcKeyDic As Global.System.Data.DataColumn

        Private dcKeyRagSoc As Global.System.Data.DataColumn

        Private dcKeyCodFis As Global.System.Data.DataColumn

        Private dcSubIns As Global.System.Data.DataColumn

        Private dcC_CodReg As Global.System.Data.DataColumn

        Private dcC_CodPro As Global.System.Data.DataColumn

        Private dcC_CodCom As Global.System.Data.DataColumn

        Private dcC_CodZon As Global.System.Data.DataColumn

        Private dcKEYCAF As Global.System.Data.DataColumn

        Private dcPrgForn As Global.System.Data.DataColumn

        Private dcScaForn As Global.System.Data.DataColumn

        Private dcCodAnag As Global.System.Data.DataColumn

        Private dcTipoDich As Global.System.Data.DataColumn

        Private dcStato As Global.System.Data.DataColumn

        Private dcTipoDich_IRAP As Global.System.Data.DataColumn

        Private dcKEYCAF_IRAP As Global.System.Data.DataColumn

        Private dcPrgForn_IRAP As Global.System.Data.DataColumn

        Private dcScaForn_IRAP As Global.System.Data.DataColumn

        Private dcPrgTipoDichRed As Global.System.Data.DataColumn

        Private dcReddIrap As Global.System.Data.DataColumn

        Private dcPrgTipoDichIrap As Global.System.Data.DataColumn

        Private dcTipoDichSemp770 As Global.System.Data.DataColumn

        Private dcCorrIntParz770 As Global.System.Data.DataColumn

        Private dcTipoDichCNM As Global.System.Data.DataColumn

        Private dcIniPer As Global.System.Data.DataColumn

        Private dcFinPer As Global.System.Data.DataColumn

        Private dcSimulazione As Global.System.Data.DataColumn

        Private dcPrgTipoDichCNM As Global.System.Data.DataColumn

        Private dcCodFis As Global.System.Data.DataColumn

        Private dcParIva As Global.System.Data.DataColumn

        Private dcTelefonoS As Global.System.Data.DataColumn

        Private dcFax As Global.System.Data.DataColumn

        Private dcDenom1 As Global.System.Data.DataColumn

        Private dcDenom2 As Global.System.Data.DataColumn

        Private dcEMail As Global.System.Data.DataColumn

        Private dcMMLeg As Global.System.Data.DataColumn

        Private dcAALeg As Global.System.Data.DataColumn

        Private dcCodComLeg As Global.System.Data.DataColumn

        Private dcComLeg As Global.System.Data.DataColumn

        Private dcProLeg As Global.System.Data.DataColumn

        Private dcIndLeg As Global.System.Data.DataColumn

        Private dcCapLeg As Global.System.Data.DataColumn

        Private dcMMFis As Global.System.Data.DataColumn

        Private dcAAFis As Global.System.Data.DataColumn

        Private dcCodComFis As Global.System.Data.DataColumn

        Private dcComFis As Global.System.Data.DataColumn

        Private dcProFis As Global.System.Data.DataColumn

        Private dcIndFis As Global.System.Data.DataColumn

        Private dcCapFis As Global.System.Data.DataColumn

        Private dcNatura As Global.System.Data.DataColumn

        Private dcSituaz As Global.System.Data.DataColumn

        Private dcFiscFus As Global.System.Data.DataColumn

        Private dcEveNat As Global.System.Data.DataColumn

        Private dcGrandiContr As Global.System.Data.DataColumn

        Private dcCanoneRAI As Global.System.Data.DataColumn

        Private dcCodif As Global.System.Data.DataColumn

        Private dcDesAt As Global.System.Data.DataColumn

        Private dcCodAnaR As Global.System.Data.DataColumn

        Private dcDatVarCarR As Global.System.Data.DataColumn

        Private dcOraVarCarR As Global.System.Data.DataColumn

        Private dcDatVarAnaR As Global.System.Data.DataColumn

        Private dcOraVarAnaR As Global.System.Data.DataColumn

        Private dcCodFisR As Global.System.Data.DataColumn

        Private dcCodAnaSocR As Global.System.Data.DataColumn

        Private dcCodFisSocDic_IRAP As Global.System.Data.DataColumn

        Private dcCognomeR As Global.System.Data.DataColumn

        Private dcNomeR As Global.System.Data.DataColumn

        Private dcSessoR As Global.System.Data.DataColumn

        Private dcDatNasR As Global.System.Data.DataColumn

        Private dcCodComNasR As Global.System.Data.DataColumn

        Private dcComNasR As Global.System.Data.DataColumn

        Private dcProNasR As Global.System.Data.DataColumn

        Private dcCodCarR As Global.System.Data.DataColumn

        Private dcDatCarR As Global.System.Data.DataColumn

        Private dcTelefonoR As Global.System.Data.DataColumn

        Private dcRifConv As Global.System.Data.DataColumn

        Private dcNonInviareMail As Global.System.Data.DataColumn

        Private dcMailInviataLaser As Global.System.Data.DataColumn

        Private dcMailInviataImpTel As Global.System.Data.DataColumn

        Private dcCodReg_Irap As Global.System.Data.DataColumn

        Private dcDesReg_Irap As Global.System.Data.DataColumn

        Private dcDatIniProc_IRAP As Global.System.Data.DataColumn

        Private dcDatFinProc_IRAP As Global.System.Data.DataColumn

        Private dcNoTerm_IRAP As Global.System.Data.DataColumn

        Private dcMailInviataIrap As Global.System.Data.DataColumn

        Private dcMailImpTelIrap As Global.System.Data.DataColumn

        Private dcMailInviataSaldoAcc As Global.System.Data.DataColumn

        Private dcMailInviataIIAcc As Global.System.Data.DataColumn

        Private dcMailInviataCirc As Global.System.Data.DataColumn

        Private dcMailInviataVers As Global.System.Data.DataColumn

        Private dcForzaQuadro As Global.System.Data.DataColumn

        Private dcCollImmobiliDis As Global.System.Data.DataColumn

        Private dcVariazioneCodFis As Global.System.Data.DataColumn

        Private dcStatoPost As Global.System.Data.DataColumn

        Private dcDatEffGiu As Global.System.Data.DataColumn

        Private dcDatCarRPrec As Global.System.Data.DataColumn

        Private dcStatoTelDich As Global.System.Data.DataColumn

        Private dcStatoTelDichIrap As Global.System.Data.DataColumn

        Private dcImpresaSociale As Global.System.Data.DataColumn

        Private dcArt32Quater As Global.System.Data.DataColumn

        Private dcMailInviataVer As Global.System.Data.DataColumn

        Private dcMailInviataRiep As Global.System.Data.DataColumn

        Private dcMailInvVersamenti As Global.System.Data.DataColumn

        Private dcCodCafCassFisc As Global.System.Data.DataColumn

        Private dcStatoOTPImpTelRedd As Global.System.Data.DataColumn

        Private dcStatoOTPImpTelIrap As Global.System.Data.DataColumn

        Private dcStatoOTPImpTelRipUt As Global.System.Data.DataColumn

        Private dcStatoOTPCreOn As Global.System.Data.DataColumn

        Private dcDatCesxPartSoci As Global.System.Data.DataColumn

        Private dcImmSeqEse As Global.System.Data.DataColumn

        Private dcSys_NumArc As Global.System.Data.DataColumn

        Private dcSys_Identity As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("750_001")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcKeyDic = MyBase.Columns("KeyDic")
            Me.dcKeyRagSoc = MyBase.Columns("KeyRagSoc")
            Me.dcKeyCodFis = MyBase.Columns("KeyCodFis")
            Me.dcSubIns = MyBase.Columns("SubIns")
            Me.dcC_CodReg = MyBase.Columns("C_CodReg")
            Me.dcC_CodPro = MyBase.Columns("C_CodPro")
            Me.dcC_CodCom = MyBase.Columns("C_CodCom")
            Me.dcC_CodZon = MyBase.Columns("C_CodZon")
            Me.dcKEYCAF = MyBase.Columns("KEYCAF")
            Me.dcPrgForn = MyBase.Columns("PrgForn")
            Me.dcScaForn = MyBase.Columns("ScaForn")
            Me.dcCodAnag = MyBase.Columns("CodAnag")
            Me.dcTipoDich = MyBase.Columns("TipoDich")
            Me.dcStato = MyBase.Columns("Stato")
            Me.dcTipoDich_IRAP = MyBase.Columns("TipoDich_IRAP")
            Me.dcKEYCAF_IRAP = MyBase.Columns("KEYCAF_IRAP")
            Me.dcPrgForn_IRAP = MyBase.Columns("PrgForn_IRAP")
            Me.dcScaForn_IRAP = MyBase.Columns("ScaForn_IRAP")
            Me.dcPrgTipoDichRed = MyBase.Columns("PrgTipoDichRed")
            Me.dcReddIrap = MyBase.Columns("ReddIrap")
            Me.dcPrgTipoDichIrap = MyBase.Columns("PrgTipoDichIrap")
            Me.dcTipoDichSemp770 = MyBase.Columns("TipoDichSemp770")
            Me.dcCorrIntParz770 = MyBase.Columns("CorrIntParz770")
            Me.dcTipoDichCNM = MyBase.Columns("TipoDichCNM")
            Me.dcIniPer = MyBase.Columns("IniPer")
            Me.dcFinPer = MyBase.Columns("FinPer")
            Me.dcSimulazione = MyBase.Columns("Simulazione")
            Me.dcPrgTipoDichCNM = MyBase.Columns("PrgTipoDichCNM")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcParIva = MyBase.Columns("ParIva")
            Me.dcTelefonoS = MyBase.Columns("TelefonoS")
            Me.dcFax = MyBase.Columns("Fax")
            Me.dcDenom1 = MyBase.Columns("Denom1")
            Me.dcDenom2 = MyBase.Columns("Denom2")
            Me.dcEMail = MyBase.Columns("EMail")
            Me.dcMMLeg = MyBase.Columns("MMLeg")
            Me.dcAALeg = MyBase.Columns("AALeg")
            Me.dcCodComLeg = MyBase.Columns("CodComLeg")
            Me.dcComLeg = MyBase.Columns("ComLeg")
            Me.dcProLeg = MyBase.Columns("ProLeg")
            Me.dcIndLeg = MyBase.Columns("IndLeg")
            Me.dcCapLeg = MyBase.Columns("CapLeg")
            Me.dcMMFis = MyBase.Columns("MMFis")
            Me.dcAAFis = MyBase.Columns("AAFis")
            Me.dcCodComFis = MyBase.Columns("CodComFis")
            Me.dcComFis = MyBase.Columns("ComFis")
            Me.dcProFis = MyBase.Columns("ProFis")
            Me.dcIndFis = MyBase.Columns("IndFis")
            Me.dcCapFis = MyBase.Columns("CapFis")
            Me.dcNatura = MyBase.Columns("Natura")
            Me.dcSituaz = MyBase.Columns("Situaz")
            Me.dcFiscFus = MyBase.Columns("FiscFus")
            Me.dcEveNat = MyBase.Columns("EveNat")
            Me.dcGrandiContr = MyBase.Columns("GrandiContr")
            Me.dcCanoneRAI = MyBase.Columns("CanoneRAI")
            Me.dcCodif = MyBase.Columns("Codif")
            Me.dcDesAt = MyBase.Columns("DesAt")
            Me.dcCodAnaR = MyBase.Columns("CodAnaR")
            Me.dcDatVarCarR = MyBase.Columns("DatVarCarR")
            Me.dcOraVarCarR = MyBase.Columns("OraVarCarR")
            Me.dcDatVarAnaR = MyBase.Columns("DatVarAnaR")
            Me.dcOraVarAnaR = MyBase.Columns("OraVarAnaR")
            Me.dcCodFisR = MyBase.Columns("CodFisR")
            Me.dcCodAnaSocR = MyBase.Columns("CodAnaSocR")
            Me.dcCodFisSocDic_IRAP = MyBase.Columns("CodFisSocDic_IRAP")
            Me.dcCognomeR = MyBase.Columns("CognomeR")
            Me.dcNomeR = MyBase.Columns("NomeR")
            Me.dcSessoR = MyBase.Columns("SessoR")
            Me.dcDatNasR = MyBase.Columns("DatNasR")
            Me.dcCodComNasR = MyBase.Columns("CodComNasR")
            Me.dcComNasR = MyBase.Columns("ComNasR")
            Me.dcProNasR = MyBase.Columns("ProNasR")
            Me.dcCodCarR = MyBase.Columns("CodCarR")
            Me.dcDatCarR = MyBase.Columns("DatCarR")
            Me.dcTelefonoR = MyBase.Columns("TelefonoR")
            Me.dcRifConv = MyBase.Columns("RifConv")
            Me.dcNonInviareMail = MyBase.Columns("NonInviareMail")
            Me.dcMailInviataLaser = MyBase.Columns("MailInviataLaser")
            Me.dcMailInviataImpTel = MyBase.Columns("MailInviataImpTel")
            Me.dcCodReg_Irap = MyBase.Columns("CodReg_Irap")
            Me.dcDesReg_Irap = MyBase.Columns("DesReg_Irap")
            Me.dcDatIniProc_IRAP = MyBase.Columns("DatIniProc_IRAP")
            Me.dcDatFinProc_IRAP = MyBase.Columns("DatFinProc_IRAP")
            Me.dcNoTerm_IRAP = MyBase.Columns("NoTerm_IRAP")
            Me.dcMailInviataIrap = MyBase.Columns("MailInviataIrap")
            Me.dcMailImpTelIrap = MyBase.Columns("MailImpTelIrap")
            Me.dcMailInviataSaldoAcc = MyBase.Columns("MailInviataSaldoAcc")
            Me.dcMailInviataIIAcc = MyBase.Columns("MailInviataIIAcc")
            Me.dcMailInviataCirc = MyBase.Columns("MailInviataCirc")
            Me.dcMailInviataVers = MyBase.Columns("MailInviataVers")
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcCollImmobiliDis = MyBase.Columns("CollImmobiliDis")
            Me.dcVariazioneCodFis = MyBase.Columns("VariazioneCodFis")
            Me.dcStatoPost = MyBase.Columns("StatoPost")
            Me.dcDatEffGiu = MyBase.Columns("DatEffGiu")
            Me.dcDatCarRPrec = MyBase.Columns("DatCarRPrec")
            Me.dcStatoTelDich = MyBase.Columns("StatoTelDich")
            Me.dcStatoTelDichIrap = MyBase.Columns("StatoTelDichIrap")
            Me.dcImpresaSociale = MyBase.Columns("ImpresaSociale")
            Me.dcArt32Quater = MyBase.Columns("Art32Quater")
            Me.dcMailInviataVer = MyBase.Columns("MailInviataVer")
            Me.dcMailInviataRiep = MyBase.Columns("MailInviataRiep")
            Me.dcMailInvVersamenti = MyBase.Columns("MailInvVersamenti")
            Me.dcCodCafCassFisc = MyBase.Columns("CodCafCassFisc")
            Me.dcStatoOTPImpTelRedd = MyBase.Columns("StatoOTPImpTelRedd")
            Me.dcStatoOTPImpTelIrap = MyBase.Columns("StatoOTPImpTelIrap")
            Me.dcStatoOTPImpTelRipUt = MyBase.Columns("StatoOTPImpTelRipUt")
            Me.dcStatoOTPCreOn = MyBase.Columns("StatoOTPCreOn")
            Me.dcDatCesxPartSoci = MyBase.Columns("DatCesxPartSoci")
            Me.dcImmSeqEse = MyBase.Columns("ImmSeqEse")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
        End Sub

    End Class


End Class
