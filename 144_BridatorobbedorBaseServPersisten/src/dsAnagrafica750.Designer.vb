Option Explicit On
Option Strict Off
Option Infer On
Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data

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

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_001DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIniPer
            End Get
        End Property
        
        Public ReadOnly Property FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFinPer
            End Get
        End Property
        
        Public ReadOnly Property SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSimulazione
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichCNMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichCNM
            End Get
        End Property
        
        Public ReadOnly Property CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        
        Public ReadOnly Property ParIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcParIva
            End Get
        End Property
        
        Public ReadOnly Property TelefonoSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoS
            End Get
        End Property
        
        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFax
            End Get
        End Property
        
        Public ReadOnly Property Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenom1
            End Get
        End Property
        
        Public ReadOnly Property Denom2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenom2
            End Get
        End Property
        
        Public ReadOnly Property EMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMail
            End Get
        End Property
        
        Public ReadOnly Property MMLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMMLeg
            End Get
        End Property
        
        Public ReadOnly Property AALegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAALeg
            End Get
        End Property
        
        Public ReadOnly Property CodComLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComLeg
            End Get
        End Property
        
        Public ReadOnly Property ComLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComLeg
            End Get
        End Property
        
        Public ReadOnly Property ProLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProLeg
            End Get
        End Property
        
        Public ReadOnly Property IndLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndLeg
            End Get
        End Property
        
        Public ReadOnly Property CapLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapLeg
            End Get
        End Property
        
        Public ReadOnly Property MMFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMMFis
            End Get
        End Property
        
        Public ReadOnly Property AAFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAAFis
            End Get
        End Property
        
        Public ReadOnly Property CodComFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComFis
            End Get
        End Property
        
        Public ReadOnly Property ComFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComFis
            End Get
        End Property
        
        Public ReadOnly Property ProFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProFis
            End Get
        End Property
        
        Public ReadOnly Property IndFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndFis
            End Get
        End Property
        
        Public ReadOnly Property CapFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapFis
            End Get
        End Property
        
        Public ReadOnly Property NaturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNatura
            End Get
        End Property
        
        Public ReadOnly Property SituazColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSituaz
            End Get
        End Property
        
        Public ReadOnly Property FiscFusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiscFus
            End Get
        End Property
        
        Public ReadOnly Property EveNatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEveNat
            End Get
        End Property
        
        Public ReadOnly Property GrandiContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcGrandiContr
            End Get
        End Property
        
        Public ReadOnly Property CanoneRAIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCanoneRAI
            End Get
        End Property
        
        Public ReadOnly Property CodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodif
            End Get
        End Property
        
        Public ReadOnly Property DesAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesAt
            End Get
        End Property
        
        Public ReadOnly Property CodAnaRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaR
            End Get
        End Property
        
        Public ReadOnly Property DatVarCarRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarCarR
            End Get
        End Property
        
        Public ReadOnly Property OraVarCarRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarCarR
            End Get
        End Property
        
        Public ReadOnly Property DatVarAnaRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarAnaR
            End Get
        End Property
        
        Public ReadOnly Property OraVarAnaRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarAnaR
            End Get
        End Property
        
        Public ReadOnly Property CodFisRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisR
            End Get
        End Property
        
        Public ReadOnly Property CodAnaSocRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaSocR
            End Get
        End Property
        
        Public ReadOnly Property CodFisSocDic_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisSocDic_IRAP
            End Get
        End Property
        
        Public ReadOnly Property CognomeRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognomeR
            End Get
        End Property
        
        Public ReadOnly Property NomeRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeR
            End Get
        End Property
        
        Public ReadOnly Property SessoRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSessoR
            End Get
        End Property
        
        Public ReadOnly Property DatNasRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasR
            End Get
        End Property
        
        Public ReadOnly Property CodComNasRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComNasR
            End Get
        End Property
        
        Public ReadOnly Property ComNasRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComNasR
            End Get
        End Property
        
        Public ReadOnly Property ProNasRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProNasR
            End Get
        End Property
        
        Public ReadOnly Property CodCarRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodCarR
            End Get
        End Property
        
        Public ReadOnly Property DatCarRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCarR
            End Get
        End Property
        
        Public ReadOnly Property TelefonoRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoR
            End Get
        End Property
        
        Public ReadOnly Property RifConvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRifConv
            End Get
        End Property
        
        Public ReadOnly Property NonInviareMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNonInviareMail
            End Get
        End Property
        
        Public ReadOnly Property MailInviataLaserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataLaser
            End Get
        End Property
        
        Public ReadOnly Property MailInviataImpTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataImpTel
            End Get
        End Property
        
        Public ReadOnly Property CodReg_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodReg_Irap
            End Get
        End Property
        
        Public ReadOnly Property DesReg_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesReg_Irap
            End Get
        End Property
        
        Public ReadOnly Property DatIniProc_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatIniProc_IRAP
            End Get
        End Property
        
        Public ReadOnly Property DatFinProc_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatFinProc_IRAP
            End Get
        End Property
        
        Public ReadOnly Property NoTerm_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoTerm_IRAP
            End Get
        End Property
        
        Public ReadOnly Property MailInviataIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataIrap
            End Get
        End Property
        
        Public ReadOnly Property MailImpTelIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailImpTelIrap
            End Get
        End Property
        
        Public ReadOnly Property MailInviataSaldoAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataSaldoAcc
            End Get
        End Property
        
        Public ReadOnly Property MailInviataIIAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataIIAcc
            End Get
        End Property
        
        Public ReadOnly Property MailInviataCircColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataCirc
            End Get
        End Property
        
        Public ReadOnly Property MailInviataVersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataVers
            End Get
        End Property
        
        Public ReadOnly Property ForzaQuadroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property
        
        Public ReadOnly Property CollImmobiliDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCollImmobiliDis
            End Get
        End Property
        
        Public ReadOnly Property VariazioneCodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazioneCodFis
            End Get
        End Property
        
        Public ReadOnly Property StatoPostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoPost
            End Get
        End Property
        
        Public ReadOnly Property DatEffGiuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatEffGiu
            End Get
        End Property
        
        Public ReadOnly Property DatCarRPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCarRPrec
            End Get
        End Property
        
        Public ReadOnly Property StatoTelDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoTelDich
            End Get
        End Property
        
        Public ReadOnly Property StatoTelDichIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoTelDichIrap
            End Get
        End Property
        
        Public ReadOnly Property ImpresaSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpresaSociale
            End Get
        End Property
        
        Public ReadOnly Property Art32QuaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcArt32Quater
            End Get
        End Property
        
        Public ReadOnly Property MailInviataVerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataVer
            End Get
        End Property
        
        Public ReadOnly Property MailInviataRiepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataRiep
            End Get
        End Property
        
        Public ReadOnly Property MailInvVersamentiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInvVersamenti
            End Get
        End Property
        
        Public ReadOnly Property CodCafCassFiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodCafCassFisc
            End Get
        End Property
        
        Public ReadOnly Property StatoOTPImpTelReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoOTPImpTelRedd
            End Get
        End Property
        
        Public ReadOnly Property StatoOTPImpTelIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoOTPImpTelIrap
            End Get
        End Property
        
        Public ReadOnly Property StatoOTPImpTelRipUtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoOTPImpTelRipUt
            End Get
        End Property
        
        Public ReadOnly Property StatoOTPCreOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoOTPCreOn
            End Get
        End Property
        
        Public ReadOnly Property DatCesxPartSociColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCesxPartSoci
            End Get
        End Property
        
        Public ReadOnly Property ImmSeqEseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImmSeqEse
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_001Row
            Get
                Return CType(Me.Rows(index),_750_001Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_001DataTable = CType(MyBase.Clone,_750_001DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_001Row() As _750_001Row
            Return CType(Me.NewRow,_750_001Row)
        End Function
        
        Public Sub Remove_750_001Row(ByVal row As _750_001Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_001Row(ByVal row As _750_001Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_001Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_001Row)
        End Function
        
        Public Function FindByKey(ByVal KeyDic As String, ByVal Sys_NumArc As String) As _750_001Row
            Return CType(Me.Rows.Find(New Object() {KeyDic, Sys_NumArc}),_750_001Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_001 As _750_001DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_001 = CType(Me.Table,_750_001DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.FLAGColumn), Me.dt750_001.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.FLAGColumn), value, Me.dt750_001.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatVarColumn), Me.dt750_001.DatVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.DatVarColumn), value, Me.dt750_001.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.OraVarColumn), Me.dt750_001.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.OraVarColumn), value, Me.dt750_001.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.FlagEditColumn), Me.dt750_001.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.FlagEditColumn), value, Me.dt750_001.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyDic() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KeyDicColumn), Me.dt750_001.KeyDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KeyDicColumn), value, Me.dt750_001.KeyDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyRagSoc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KeyRagSocColumn), Me.dt750_001.KeyRagSocColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KeyRagSocColumn), value, Me.dt750_001.KeyRagSocColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyCodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KeyCodFisColumn), Me.dt750_001.KeyCodFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KeyCodFisColumn), value, Me.dt750_001.KeyCodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property SubIns() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.SubInsColumn), Me.dt750_001.SubInsColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.SubInsColumn), value, Me.dt750_001.SubInsColumn.ColumnName)
            End Set
        End Property
        
        Public Property C_CodReg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.C_CodRegColumn), Me.dt750_001.C_CodRegColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.C_CodRegColumn), value, Me.dt750_001.C_CodRegColumn.ColumnName)
            End Set
        End Property
        
        Public Property C_CodPro() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.C_CodProColumn), Me.dt750_001.C_CodProColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.C_CodProColumn), value, Me.dt750_001.C_CodProColumn.ColumnName)
            End Set
        End Property
        
        Public Property C_CodCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.C_CodComColumn), Me.dt750_001.C_CodComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.C_CodComColumn), value, Me.dt750_001.C_CodComColumn.ColumnName)
            End Set
        End Property
        
        Public Property C_CodZon() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.C_CodZonColumn), Me.dt750_001.C_CodZonColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.C_CodZonColumn), value, Me.dt750_001.C_CodZonColumn.ColumnName)
            End Set
        End Property
        
        Public Property KEYCAF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KEYCAFColumn), Me.dt750_001.KEYCAFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KEYCAFColumn), value, Me.dt750_001.KEYCAFColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrgForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.PrgFornColumn), Me.dt750_001.PrgFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.PrgFornColumn), value, Me.dt750_001.PrgFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property ScaForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.ScaFornColumn), Me.dt750_001.ScaFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.ScaFornColumn), value, Me.dt750_001.ScaFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodAnagColumn), Me.dt750_001.CodAnagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.CodAnagColumn), value, Me.dt750_001.CodAnagColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoDich() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.TipoDichColumn), Me.dt750_001.TipoDichColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich della tabella 750_001", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_001.TipoDichColumn), value, Me.dt750_001.TipoDichColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Stato() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.StatoColumn), Me.dt750_001.StatoColumn.ColumnName)
            End Get
            Set
                If Not " |1|2|3|4".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Stato della tabella 750_001", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_001.StatoColumn), value, Me.dt750_001.StatoColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoDich_IRAP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.TipoDich_IRAPColumn), Me.dt750_001.TipoDich_IRAPColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich_IRAP della tabella 750_001", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_001.TipoDich_IRAPColumn), value, Me.dt750_001.TipoDich_IRAPColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property KEYCAF_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KEYCAF_IRAPColumn), Me.dt750_001.KEYCAF_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KEYCAF_IRAPColumn), value, Me.dt750_001.KEYCAF_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrgForn_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.PrgForn_IRAPColumn), Me.dt750_001.PrgForn_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.PrgForn_IRAPColumn), value, Me.dt750_001.PrgForn_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property ScaForn_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.ScaForn_IRAPColumn), Me.dt750_001.ScaForn_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.ScaForn_IRAPColumn), value, Me.dt750_001.ScaForn_IRAPColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
#Region "DataRows definitions"
    
    Partial Public Class _750_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CanoneRAI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.CanoneRAIColumn), Me.dt750_001.CanoneRAIColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3".Contains(value.ToString()) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CanoneRAI della tabella 750_001", value.ToString()))
                    Return
                End If
                Me.SetField(Of Short)(Me(Me.dt750_001.CanoneRAIColumn), value, Me.dt750_001.CanoneRAIColumn.ColumnName)
            End Set
        End Property
        
        Public Property Codif() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodifColumn), Me.dt750_001.CodifColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodifColumn), value, Me.dt750_001.CodifColumn.ColumnName)
            End Set
        End Property
        
        Public Property DesAt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DesAtColumn), Me.dt750_001.DesAtColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DesAtColumn), value, Me.dt750_001.DesAtColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodAnaRColumn), Me.dt750_001.CodAnaRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodAnaRColumn), value, Me.dt750_001.CodAnaRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarCarR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatVarCarRColumn), Me.dt750_001.DatVarCarRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatVarCarRColumn), value, Me.dt750_001.DatVarCarRColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarCarR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.OraVarCarRColumn), Me.dt750_001.OraVarCarRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.OraVarCarRColumn), value, Me.dt750_001.OraVarCarRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarAnaR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatVarAnaRColumn), Me.dt750_001.DatVarAnaRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatVarAnaRColumn), value, Me.dt750_001.DatVarAnaRColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarAnaR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.OraVarAnaRColumn), Me.dt750_001.OraVarAnaRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.OraVarAnaRColumn), value, Me.dt750_001.OraVarAnaRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFisR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodFisRColumn), Me.dt750_001.CodFisRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodFisRColumn), value, Me.dt750_001.CodFisRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaSocR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodAnaSocRColumn), Me.dt750_001.CodAnaSocRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodAnaSocRColumn), value, Me.dt750_001.CodAnaSocRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFisSocDic_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodFisSocDic_IRAPColumn), Me.dt750_001.CodFisSocDic_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodFisSocDic_IRAPColumn), value, Me.dt750_001.CodFisSocDic_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognomeR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CognomeRColumn), Me.dt750_001.CognomeRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CognomeRColumn), value, Me.dt750_001.CognomeRColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.NomeRColumn), Me.dt750_001.NomeRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.NomeRColumn), value, Me.dt750_001.NomeRColumn.ColumnName)
            End Set
        End Property
        
        Public Property SessoR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.SessoRColumn), Me.dt750_001.SessoRColumn.ColumnName)
            End Get
            Set
                If (" |M|F".Contains(value.ToString()) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SessoR della tabella 750_001", value.ToString()))
                    Return
                End If
                Me.SetField(Of String)(Me(Me.dt750_001.SessoRColumn), value, Me.dt750_001.SessoRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatNasRColumn), Me.dt750_001.DatNasRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatNasRColumn), value, Me.dt750_001.DatNasRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComNasR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodComNasRColumn), Me.dt750_001.CodComNasRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodComNasRColumn), value, Me.dt750_001.CodComNasRColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComNasR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.ComNasRColumn), Me.dt750_001.ComNasRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.ComNasRColumn), value, Me.dt750_001.ComNasRColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProNasR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.ProNasRColumn), Me.dt750_001.ProNasRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.ProNasRColumn), value, Me.dt750_001.ProNasRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodCarR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.CodCarRColumn), Me.dt750_001.CodCarRColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|5|6|7|8|9".Contains(value.ToString()) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CodCarR della tabella 750_001", value.ToString()))
                    Return
                End If
                Me.SetField(Of Short)(Me(Me.dt750_001.CodCarRColumn), value, Me.dt750_001.CodCarRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCarR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatCarRColumn), Me.dt750_001.DatCarRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatCarRColumn), value, Me.dt750_001.DatCarRColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.TelefonoRColumn), Me.dt750_001.TelefonoRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.TelefonoRColumn), value, Me.dt750_001.TelefonoRColumn.ColumnName)
            End Set
        End Property
        
        Public Property RifConv() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.RifConvColumn), Me.dt750_001.RifConvColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_001.RifConvColumn), value, Me.dt750_001.RifConvColumn.ColumnName)
            End Set
        End Property
        
        Public Property NonInviareMail() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.NonInviareMailColumn), Me.dt750_001.NonInviareMailColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.NonInviareMailColumn), value, Me.dt750_001.NonInviareMailColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataLaser() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataLaserColumn), Me.dt750_001.MailInviataLaserColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataLaserColumn), value, Me.dt750_001.MailInviataLaserColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataImpTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataImpTelColumn), Me.dt750_001.MailInviataImpTelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataImpTelColumn), value, Me.dt750_001.MailInviataImpTelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodReg_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodReg_IrapColumn), Me.dt750_001.CodReg_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodReg_IrapColumn), value, Me.dt750_001.CodReg_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DesReg_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DesReg_IrapColumn), Me.dt750_001.DesReg_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DesReg_IrapColumn), value, Me.dt750_001.DesReg_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatIniProc_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatIniProc_IRAPColumn), Me.dt750_001.DatIniProc_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatIniProc_IRAPColumn), value, Me.dt750_001.DatIniProc_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatFinProc_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatFinProc_IRAPColumn), Me.dt750_001.DatFinProc_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatFinProc_IRAPColumn), value, Me.dt750_001.DatFinProc_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NoTerm_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.NoTerm_IRAPColumn), Me.dt750_001.NoTerm_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.NoTerm_IRAPColumn), value, Me.dt750_001.NoTerm_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataIrapColumn), Me.dt750_001.MailInviataIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataIrapColumn), value, Me.dt750_001.MailInviataIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailImpTelIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailImpTelIrapColumn), Me.dt750_001.MailImpTelIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailImpTelIrapColumn), value, Me.dt750_001.MailImpTelIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataSaldoAcc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataSaldoAccColumn), Me.dt750_001.MailInviataSaldoAccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataSaldoAccColumn), value, Me.dt750_001.MailInviataSaldoAccColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataIIAcc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataIIAccColumn), Me.dt750_001.MailInviataIIAccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataIIAccColumn), value, Me.dt750_001.MailInviataIIAccColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataCirc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataCircColumn), Me.dt750_001.MailInviataCircColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataCircColumn), value, Me.dt750_001.MailInviataCircColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
#End Region
    
End Class

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088DataTable
        Inherits DataTableBase

        Implements System.Collections.IEnumerable

        Friend Sub New()
            MyBase.New("750_088")
            Call InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 1
            ProgramNs = "obbedor"
        End Sub
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 1
            ProgramNs = "obbedor"
        End Sub

    End Class
End Class

Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_088 As _750_088DataTable

        Public Property Forzatura() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_088.ForzaturaColumn), dt750_088.ForzaturaColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)

                If ("0|1".Contains(Value.ToString()) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Forzatura della tabella 750_088", Value.ToString()))
                Else
                    MyBase.SetField(Me(dt750_088.ForzaturaColumn), Value, dt750_088.ForzaturaColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property CompIva() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.CompIvaColumn), dt750_088.CompIvaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.CompIvaColumn), Value, dt750_088.CompIvaColumn.ColumnName)
            End Set
        End Property
        Public Property CompVO() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.CompVOColumn), dt750_088.CompVOColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.CompVOColumn), Value, dt750_088.CompVOColumn.ColumnName)
            End Set
        End Property
        Public Property CompRedd() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.CompReddColumn), dt750_088.CompReddColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.CompReddColumn), Value, dt750_088.CompReddColumn.ColumnName)
            End Set
        End Property
        Public Property CalcISA() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_088.CalcISAColumn), dt750_088.CalcISAColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(dt750_088.CalcISAColumn), Value, dt750_088.CalcISAColumn.ColumnName)
            End Set
        End Property
        Public Property ISA() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.ISAColumn), dt750_088.ISAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.ISAColumn), Value, dt750_088.ISAColumn.ColumnName)
            End Set
        End Property
        Public Property RettPrimaPres() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RettPrimaPresColumn), dt750_088.RettPrimaPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RettPrimaPresColumn), Value, dt750_088.RettPrimaPresColumn.ColumnName)
            End Set
        End Property
        Public Property DatPresDich() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.DatPresDichColumn), dt750_088.DatPresDichColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.DatPresDichColumn), Value, dt750_088.DatPresDichColumn.ColumnName)
            End Set
        End Property
        Public Property RettPrimaPresIRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RettPrimaPresIRAPColumn), dt750_088.RettPrimaPresIRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RettPrimaPresIRAPColumn), Value, dt750_088.RettPrimaPresIRAPColumn.ColumnName)
            End Set
        End Property
        Public Property DatPresDich_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.DatPresDich_IRAPColumn), dt750_088.DatPresDich_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.DatPresDich_IRAPColumn), Value, dt750_088.DatPresDich_IRAPColumn.ColumnName)
            End Set
        End Property
        Public Property BarISARH() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.BarISARHColumn), dt750_088.BarISARHColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.BarISARHColumn), Value, dt750_088.BarISARHColumn.ColumnName)
            End Set
        End Property
        Public Property IntErroriCont() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.IntErroriContColumn), dt750_088.IntErroriContColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.IntErroriContColumn), Value, dt750_088.IntErroriContColumn.ColumnName)
            End Set
        End Property
        Public Property IntErroriContIRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.IntErroriContIRAPColumn), dt750_088.IntErroriContIRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.IntErroriContIRAPColumn), Value, dt750_088.IntErroriContIRAPColumn.ColumnName)
            End Set
        End Property
        Public Property RichAC() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichACColumn), dt750_088.RichACColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichACColumn), Value, dt750_088.RichACColumn.ColumnName)
            End Set
        End Property
        Public Property RichFC() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichFCColumn), dt750_088.RichFCColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichFCColumn), Value, dt750_088.RichFCColumn.ColumnName)
            End Set
        End Property
        Public Property RichOP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichOPColumn), dt750_088.RichOPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichOPColumn), Value, dt750_088.RichOPColumn.ColumnName)
            End Set
        End Property
        Public Property RichA() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichAColumn), dt750_088.RichAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichAColumn), Value, dt750_088.RichAColumn.ColumnName)
            End Set
        End Property
        Public Property RichB() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichBColumn), dt750_088.RichBColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichBColumn), Value, dt750_088.RichBColumn.ColumnName)
            End Set
        End Property
        Public Property RichD() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichDColumn), dt750_088.RichDColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichDColumn), Value, dt750_088.RichDColumn.ColumnName)
            End Set
        End Property
        Public Property RichE() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichEColumn), dt750_088.RichEColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichEColumn), Value, dt750_088.RichEColumn.ColumnName)
            End Set
        End Property
        Public Property RichF() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichFColumn), dt750_088.RichFColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichFColumn), Value, dt750_088.RichFColumn.ColumnName)
            End Set
        End Property
        Public Property RichG() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichGColumn), dt750_088.RichGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichGColumn), Value, dt750_088.RichGColumn.ColumnName)
            End Set
        End Property
        Public Property RichTR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichTRColumn), dt750_088.RichTRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichTRColumn), Value, dt750_088.RichTRColumn.ColumnName)
            End Set
        End Property
        Public Property RichH() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichHColumn), dt750_088.RichHColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichHColumn), Value, dt750_088.RichHColumn.ColumnName)
            End Set
        End Property
        Public Property RichIrap() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichIrapColumn), dt750_088.RichIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichIrapColumn), Value, dt750_088.RichIrapColumn.ColumnName)
            End Set
        End Property
        Public Property RichJ() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichJColumn), dt750_088.RichJColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichJColumn), Value, dt750_088.RichJColumn.ColumnName)
            End Set
        End Property
        Public Property RichO_I() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichO_IColumn), dt750_088.RichO_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichO_IColumn), Value, dt750_088.RichO_IColumn.ColumnName)
            End Set
        End Property
        Public Property RichO_II() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichO_IIColumn), dt750_088.RichO_IIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichO_IIColumn), Value, dt750_088.RichO_IIColumn.ColumnName)
            End Set
        End Property
        Public Property RichO_II_2() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichO_II_2Column), dt750_088.RichO_II_2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichO_II_2Column), Value, dt750_088.RichO_II_2Column.ColumnName)
            End Set
        End Property
        Public Property RichO_II_3() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichO_II_3Column), dt750_088.RichO_II_3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichO_II_3Column), Value, dt750_088.RichO_II_3Column.ColumnName)
            End Set
        End Property
        Public Property RichL() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichLColumn), dt750_088.RichLColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichLColumn), Value, dt750_088.RichLColumn.ColumnName)
            End Set
        End Property
        Public Property RichM() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichMColumn), dt750_088.RichMColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichMColumn), Value, dt750_088.RichMColumn.ColumnName)
            End Set
        End Property
        Public Property RichN() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichNColumn), dt750_088.RichNColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichNColumn), Value, dt750_088.RichNColumn.ColumnName)
            End Set
        End Property
        Public Property RichS() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichSColumn), dt750_088.RichSColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichSColumn), Value, dt750_088.RichSColumn.ColumnName)
            End Set
        End Property
        Public Property RichP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichPColumn), dt750_088.RichPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichPColumn), Value, dt750_088.RichPColumn.ColumnName)
            End Set
        End Property
        Public Property RichQ() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichQColumn), dt750_088.RichQColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichQColumn), Value, dt750_088.RichQColumn.ColumnName)
            End Set
        End Property
        Public Property RichT() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichTColumn), dt750_088.RichTColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichTColumn), Value, dt750_088.RichTColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property RichU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichUColumn), Me.dt750_088.RichUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichUColumn), value, Me.dt750_088.RichUColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichVColumn), Me.dt750_088.RichVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichVColumn), value, Me.dt750_088.RichVColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichV_2Column), Me.dt750_088.RichV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichV_2Column), value, Me.dt750_088.RichV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property RichW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichWColumn), Me.dt750_088.RichWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichWColumn), value, Me.dt750_088.RichWColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichX() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichXColumn), Me.dt750_088.RichXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichXColumn), value, Me.dt750_088.RichXColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichDI() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichDIColumn), Me.dt750_088.RichDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichDIColumn), value, Me.dt750_088.RichDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichVO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichVOColumn), Me.dt750_088.RichVOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichVOColumn), value, Me.dt750_088.RichVOColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichCompColumn), Me.dt750_088.RichCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichCompColumn), value, Me.dt750_088.RichCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichAcconti() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichAccontiColumn), Me.dt750_088.RichAccontiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichAccontiColumn), value, Me.dt750_088.RichAccontiColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichSocNoOpColumn), Me.dt750_088.RichSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichSocNoOpColumn), value, Me.dt750_088.RichSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompACColumn), Me.dt750_088.CompACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompACColumn), value, Me.dt750_088.CompACColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFCColumn), Me.dt750_088.CompFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFCColumn), value, Me.dt750_088.CompFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompOPColumn), Me.dt750_088.CompOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompOPColumn), value, Me.dt750_088.CompOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompAColumn), Me.dt750_088.CompAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompAColumn), value, Me.dt750_088.CompAColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompB() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompBColumn), Me.dt750_088.CompBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompBColumn), value, Me.dt750_088.CompBColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompD() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDColumn), Me.dt750_088.CompDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompDColumn), value, Me.dt750_088.CompDColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompEColumn), Me.dt750_088.CompEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompEColumn), value, Me.dt750_088.CompEColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFColumn), Me.dt750_088.CompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFColumn), value, Me.dt750_088.CompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompGColumn), Me.dt750_088.CompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompGColumn), value, Me.dt750_088.CompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompTR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTRColumn), Me.dt750_088.CompTRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTRColumn), value, Me.dt750_088.CompTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompHColumn), Me.dt750_088.CompHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompHColumn), value, Me.dt750_088.CompHColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIrapColumn), Me.dt750_088.CompIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIrapColumn), value, Me.dt750_088.CompIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompJ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompJColumn), Me.dt750_088.CompJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompJColumn), value, Me.dt750_088.CompJColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_IColumn), Me.dt750_088.CompO_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_IColumn), value, Me.dt750_088.CompO_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_IIColumn), Me.dt750_088.CompO_IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_IIColumn), value, Me.dt750_088.CompO_IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_II_2Column), Me.dt750_088.CompO_II_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_II_2Column), value, Me.dt750_088.CompO_II_2Column.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II_3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_II_3Column), Me.dt750_088.CompO_II_3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_II_3Column), value, Me.dt750_088.CompO_II_3Column.ColumnName)
            End Set
        End Property
        
        Public Property CompL() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompLColumn), Me.dt750_088.CompLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompLColumn), value, Me.dt750_088.CompLColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompM() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompMColumn), Me.dt750_088.CompMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompMColumn), value, Me.dt750_088.CompMColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompN() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompNColumn), Me.dt750_088.CompNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompNColumn), value, Me.dt750_088.CompNColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompSColumn), Me.dt750_088.CompSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompSColumn), value, Me.dt750_088.CompSColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompPColumn), Me.dt750_088.CompPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompPColumn), value, Me.dt750_088.CompPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompQColumn), Me.dt750_088.CompQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompQColumn), value, Me.dt750_088.CompQColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompT() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTColumn), Me.dt750_088.CompTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTColumn), value, Me.dt750_088.CompTColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompUColumn), Me.dt750_088.CompUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompUColumn), value, Me.dt750_088.CompUColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompVColumn), Me.dt750_088.CompVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompVColumn), value, Me.dt750_088.CompVColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompV_2Column), Me.dt750_088.CompV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompV_2Column), value, Me.dt750_088.CompV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property CompW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompWColumn), Me.dt750_088.CompWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompWColumn), value, Me.dt750_088.CompWColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CompX As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompXColumn), dt750_088.CompXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompXColumn), value, dt750_088.CompXColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompDI As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDIColumn), dt750_088.CompDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompDIColumn), value, dt750_088.CompDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property Comp_VO As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Comp_VOColumn), dt750_088.Comp_VOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Comp_VOColumn), value, dt750_088.Comp_VOColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompComp As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompCompColumn), dt750_088.CompCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompCompColumn), value, dt750_088.CompCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompAcconti As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompAccontiColumn), dt750_088.CompAccontiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompAccontiColumn), value, dt750_088.CompAccontiColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompSocNoOp As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompSocNoOpColumn), dt750_088.CompSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompSocNoOpColumn), value, dt750_088.CompSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompEC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompECColumn), dt750_088.CompECColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompECColumn), value, dt750_088.CompECColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompAC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompACColumn), dt750_088.Old_CompACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompACColumn), value, dt750_088.Old_CompACColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompFC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompFCColumn), dt750_088.Old_CompFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompFCColumn), value, dt750_088.Old_CompFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompOP As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompOPColumn), dt750_088.Old_CompOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompOPColumn), value, dt750_088.Old_CompOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompA As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompAColumn), dt750_088.Old_CompAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompAColumn), value, dt750_088.Old_CompAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompB As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompBColumn), dt750_088.Old_CompBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompBColumn), value, dt750_088.Old_CompBColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompD As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompDColumn), dt750_088.Old_CompDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompDColumn), value, dt750_088.Old_CompDColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompE As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompEColumn), dt750_088.Old_CompEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompEColumn), value, dt750_088.Old_CompEColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompF As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompFColumn), dt750_088.Old_CompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompFColumn), value, dt750_088.Old_CompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompG As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompGColumn), dt750_088.Old_CompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompGColumn), value, dt750_088.Old_CompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompH As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompHColumn), dt750_088.Old_CompHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompHColumn), value, dt750_088.Old_CompHColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompIrap As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompIrapColumn), dt750_088.Old_CompIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompIrapColumn), value, dt750_088.Old_CompIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompJ As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompJColumn), dt750_088.Old_CompJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompJColumn), value, dt750_088.Old_CompJColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompK As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompKColumn), dt750_088.Old_CompKColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompKColumn), value, dt750_088.Old_CompKColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompL As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompLColumn), dt750_088.Old_CompLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompLColumn), value, dt750_088.Old_CompLColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompM As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompMColumn), dt750_088.Old_CompMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompMColumn), value, dt750_088.Old_CompMColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompN As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompNColumn), dt750_088.Old_CompNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompNColumn), value, dt750_088.Old_CompNColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompO As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompOColumn), dt750_088.Old_CompOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompOColumn), value, dt750_088.Old_CompOColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompP As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompPColumn), dt750_088.Old_CompPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompPColumn), value, dt750_088.Old_CompPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompQ As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompQColumn), dt750_088.Old_CompQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompQColumn), value, dt750_088.Old_CompQColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompT As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompTColumn), dt750_088.Old_CompTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompTColumn), value, dt750_088.Old_CompTColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompU As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompUColumn), dt750_088.Old_CompUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompUColumn), value, dt750_088.Old_CompUColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompV As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompVColumn), dt750_088.Old_CompVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompVColumn), value, dt750_088.Old_CompVColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompV_2 As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompV_2Column), dt750_088.Old_CompV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompV_2Column), value, dt750_088.Old_CompV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompW As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompWColumn), dt750_088.Old_CompWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompWColumn), value, dt750_088.Old_CompWColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompX As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompXColumn), dt750_088.Old_CompXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompXColumn), value, dt750_088.Old_CompXColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompS As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompSColumn), dt750_088.Old_CompSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompSColumn), value, dt750_088.Old_CompSColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompComp As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompCompColumn), dt750_088.Old_CompCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompCompColumn), value, dt750_088.Old_CompCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompEC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompECColumn), dt750_088.Old_CompECColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompECColumn), value, dt750_088.Old_CompECColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompSocNoOp As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompSocNoOpColumn), dt750_088.Old_CompSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompSocNoOpColumn), value, dt750_088.Old_CompSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompA_F As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompA_FColumn), dt750_088.CompA_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompA_FColumn), value, dt750_088.CompA_FColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CompB_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompB_FColumn), Me.dt750_088.CompB_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompB_FColumn), value, Me.dt750_088.CompB_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompD_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompD_FColumn), Me.dt750_088.CompD_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompD_FColumn), value, Me.dt750_088.CompD_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompE_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompE_FColumn), Me.dt750_088.CompE_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompE_FColumn), value, Me.dt750_088.CompE_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompF_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompF_FColumn), Me.dt750_088.CompF_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompF_FColumn), value, Me.dt750_088.CompF_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompFC_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFC_FColumn), Me.dt750_088.CompFC_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompFC_FColumn), value, Me.dt750_088.CompFC_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompOP_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompOP_FColumn), Me.dt750_088.CompOP_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompOP_FColumn), value, Me.dt750_088.CompOP_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompG_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompG_FColumn), Me.dt750_088.CompG_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompG_FColumn), value, Me.dt750_088.CompG_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompTR_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTR_FColumn), Me.dt750_088.CompTR_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompTR_FColumn), value, Me.dt750_088.CompTR_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompH_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompH_FColumn), Me.dt750_088.CompH_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompH_FColumn), value, Me.dt750_088.CompH_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompJ_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompJ_FColumn), Me.dt750_088.CompJ_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompJ_FColumn), value, Me.dt750_088.CompJ_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompL_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompL_FColumn), Me.dt750_088.CompL_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompL_FColumn), value, Me.dt750_088.CompL_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompM_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompM_FColumn), Me.dt750_088.CompM_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompM_FColumn), value, Me.dt750_088.CompM_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompN_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompN_FColumn), Me.dt750_088.CompN_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompN_FColumn), value, Me.dt750_088.CompN_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_FColumn), Me.dt750_088.CompO_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompO_FColumn), value, Me.dt750_088.CompO_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompP_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompP_FColumn), Me.dt750_088.CompP_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompP_FColumn), value, Me.dt750_088.CompP_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompQ_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompQ_FColumn), Me.dt750_088.CompQ_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompQ_FColumn), value, Me.dt750_088.CompQ_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompS_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompS_FColumn), Me.dt750_088.CompS_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompS_FColumn), value, Me.dt750_088.CompS_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompT_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompT_FColumn), Me.dt750_088.CompT_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompT_FColumn), value, Me.dt750_088.CompT_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompU_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompU_FColumn), Me.dt750_088.CompU_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompU_FColumn), value, Me.dt750_088.CompU_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompV_FColumn), Me.dt750_088.CompV_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompV_FColumn), value, Me.dt750_088.CompV_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompX_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompX_FColumn), Me.dt750_088.CompX_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompX_FColumn), value, Me.dt750_088.CompX_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompDI_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDI_FColumn), Me.dt750_088.CompDI_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompDI_FColumn), value, Me.dt750_088.CompDI_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property SituazPart() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SituazPartColumn), Me.dt750_088.SituazPartColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.SituazPartColumn), value, Me.dt750_088.SituazPartColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumIntSTS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumIntSTSColumn), Me.dt750_088.NumIntSTSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumIntSTSColumn), value, Me.dt750_088.NumIntSTSColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoStampa() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.TipoStampaColumn), Me.dt750_088.TipoStampaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.TipoStampaColumn), value, Me.dt750_088.TipoStampaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DisplaySt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DisplayStColumn), Me.dt750_088.DisplayStColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DisplayStColumn), value, Me.dt750_088.DisplayStColumn.ColumnName)
            End Set
        End Property
        
        Public Property M750Impegno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.M750ImpegnoColumn), Me.dt750_088.M750ImpegnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.M750ImpegnoColumn), value, Me.dt750_088.M750ImpegnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property M750Impegno_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.M750Impegno_IRAPColumn), Me.dt750_088.M750Impegno_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.M750Impegno_IRAPColumn), value, Me.dt750_088.M750Impegno_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumBase() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumBaseColumn), Me.dt750_088.NumBaseColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumBaseColumn), value, Me.dt750_088.NumBaseColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumA() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumAColumn), Me.dt750_088.NumAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumAColumn), value, Me.dt750_088.NumAColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumB() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumBColumn), Me.dt750_088.NumBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumBColumn), value, Me.dt750_088.NumBColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumD() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumDColumn), Me.dt750_088.NumDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumDColumn), value, Me.dt750_088.NumDColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumE() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumEColumn), Me.dt750_088.NumEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumEColumn), value, Me.dt750_088.NumEColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumF() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumFColumn), Me.dt750_088.NumFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumFColumn), value, Me.dt750_088.NumFColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumGColumn), Me.dt750_088.NumGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumGColumn), value, Me.dt750_088.NumGColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumTR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTRColumn), Me.dt750_088.NumTRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumTRColumn), value, Me.dt750_088.NumTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumH() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumHColumn), Me.dt750_088.NumHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumHColumn), value, Me.dt750_088.NumHColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NumUSezIIIB() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumUSezIIIBColumn), Me.dt750_088.NumUSezIIIBColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumUSezIIIBColumn), value, Me.dt750_088.NumUSezIIIBColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_3() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumUSezIIIC_3Column), Me.dt750_088.NumUSezIIIC_3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumUSezIIIC_3Column), value, Me.dt750_088.NumUSezIIIC_3Column.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_4() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumUSezIIIC_4Column), Me.dt750_088.NumUSezIIIC_4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumUSezIIIC_4Column), value, Me.dt750_088.NumUSezIIIC_4Column.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_5() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumUSezIIIC_5Column), Me.dt750_088.NumUSezIIIC_5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumUSezIIIC_5Column), value, Me.dt750_088.NumUSezIIIC_5Column.ColumnName)
            End Set
        End Property
        
        Public Property NumV() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumVColumn), Me.dt750_088.NumVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumVColumn), value, Me.dt750_088.NumVColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumVSezI() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumVSezIColumn), Me.dt750_088.NumVSezIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumVSezIColumn), value, Me.dt750_088.NumVSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumVSezII() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumVSezIIColumn), Me.dt750_088.NumVSezIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumVSezIIColumn), value, Me.dt750_088.NumVSezIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumW_I() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumW_IColumn), Me.dt750_088.NumW_IColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumW_IColumn), value, Me.dt750_088.NumW_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumW() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumWColumn), Me.dt750_088.NumWColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumWColumn), value, Me.dt750_088.NumWColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumAC() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumACColumn), Me.dt750_088.NumACColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumACColumn), value, Me.dt750_088.NumACColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumFC() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumFCColumn), Me.dt750_088.NumFCColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumFCColumn), value, Me.dt750_088.NumFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumOP() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumOPColumn), Me.dt750_088.NumOPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumOPColumn), value, Me.dt750_088.NumOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumDI() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_088.NumDIColumn), Me.dt750_088.NumDIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.NumDIColumn), value, Me.dt750_088.NumDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasBase() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasBaseColumn), Me.dt750_088.LasBaseColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasBaseColumn), value, Me.dt750_088.LasBaseColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasA() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasAColumn), Me.dt750_088.LasAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasAColumn), value, Me.dt750_088.LasAColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasB() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasBColumn), Me.dt750_088.LasBColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasBColumn), value, Me.dt750_088.LasBColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasD() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasDColumn), Me.dt750_088.LasDColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasDColumn), value, Me.dt750_088.LasDColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasE() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasEColumn), Me.dt750_088.LasEColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasEColumn), value, Me.dt750_088.LasEColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasF() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasFColumn), Me.dt750_088.LasFColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasFColumn), value, Me.dt750_088.LasFColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasG() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasGColumn), Me.dt750_088.LasGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasGColumn), value, Me.dt750_088.LasGColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasTR() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasTRColumn), Me.dt750_088.LasTRColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasTRColumn), value, Me.dt750_088.LasTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasH() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasHColumn), Me.dt750_088.LasHColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasHColumn), value, Me.dt750_088.LasHColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasJ() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasJColumn), Me.dt750_088.LasJColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasJColumn), value, Me.dt750_088.LasJColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasK() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasKColumn), Me.dt750_088.LasKColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasKColumn), value, Me.dt750_088.LasKColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasL() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasLColumn), Me.dt750_088.LasLColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasLColumn), value, Me.dt750_088.LasLColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasM() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasMColumn), Me.dt750_088.LasMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasMColumn), value, Me.dt750_088.LasMColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasN() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasNColumn), Me.dt750_088.LasNColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasNColumn), value, Me.dt750_088.LasNColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasO() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasOColumn), Me.dt750_088.LasOColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasOColumn), value, Me.dt750_088.LasOColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasPColumn), Me.dt750_088.LasPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasPColumn), value, Me.dt750_088.LasPColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasQ() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasQColumn), Me.dt750_088.LasQColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasQColumn), value, Me.dt750_088.LasQColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasS() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasSColumn), Me.dt750_088.LasSColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasSColumn), value, Me.dt750_088.LasSColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasT() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasTColumn), Me.dt750_088.LasTColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasTColumn), value, Me.dt750_088.LasTColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasU() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasUColumn), Me.dt750_088.LasUColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasUColumn), value, Me.dt750_088.LasUColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasV() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasVColumn), Me.dt750_088.LasVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasVColumn), value, Me.dt750_088.LasVColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasW() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasWColumn), Me.dt750_088.LasWColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasWColumn), value, Me.dt750_088.LasWColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasX() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasXColumn), Me.dt750_088.LasXColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasXColumn), value, Me.dt750_088.LasXColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasDI() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasDIColumn), Me.dt750_088.LasDIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasDIColumn), value, Me.dt750_088.LasDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasVO() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.LasVOColumn), Me.dt750_088.LasVOColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.LasVOColumn), value, Me.dt750_088.LasVOColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property LasAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasACColumn), Me.dt750_088.LasACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.LasACColumn), value, Me.dt750_088.LasACColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasFCColumn), Me.dt750_088.LasFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.LasFCColumn), value, Me.dt750_088.LasFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasOPColumn), Me.dt750_088.LasOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.LasOPColumn), value, Me.dt750_088.LasOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property VistoConf() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.VistoConfColumn), Me.dt750_088.VistoConfColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.VistoConfColumn), value, Me.dt750_088.VistoConfColumn.ColumnName)
            End Set
        End Property
        
        Public Property EsoneroVistoConf() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.EsoneroVistoConfColumn), Me.dt750_088.EsoneroVistoConfColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.EsoneroVistoConfColumn), value, Me.dt750_088.EsoneroVistoConfColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresenta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresentaColumn), Me.dt750_088.DatPresentaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatPresentaColumn), value, Me.dt750_088.DatPresentaColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumProtTel1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel1Column), Me.dt750_088.NumProtTel1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.NumProtTel1Column), value, Me.dt750_088.NumProtTel1Column.ColumnName)
            End Set
        End Property
        
        Public Property NumProtTel2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel2Column), Me.dt750_088.NumProtTel2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.NumProtTel2Column), value, Me.dt750_088.NumProtTel2Column.ColumnName)
            End Set
        End Property
        
        Public Property TipoPres() As Short 
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.TipoPresColumn), Me.dt750_088.TipoPresColumn.ColumnName)
            End Get
            Set
               If Not "0|1|2|3|5".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna TipoPres della tabella 750_088")
                Else
                    Me.SetField(Of Short)(Me(Me.dt750_088.TipoPresColumn), value, Me.dt750_088.TipoPresColumn.ColumnName)
                 End If
            End Set
        End Property
        
        Public Property CerTrib() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CerTribColumn), Me.dt750_088.CerTribColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CerTribColumn), value, Me.dt750_088.CerTribColumn.ColumnName)
            End Set
        End Property
        
        Public Property ScritContab() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ScritContabColumn), Me.dt750_088.ScritContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ScritContabColumn), value, Me.dt750_088.ScritContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property InvioAvviso() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAvvisoColumn), Me.dt750_088.InvioAvvisoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.InvioAvvisoColumn), value, Me.dt750_088.InvioAvvisoColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicezAvviso() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAvvisoColumn), Me.dt750_088.RicezAvvisoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RicezAvvisoColumn), value, Me.dt750_088.RicezAvvisoColumn.ColumnName)
            End Set
        End Property
        
        Public Property Annotazioni() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.AnnotazioniColumn), Me.dt750_088.AnnotazioniColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.AnnotazioniColumn), value, Me.dt750_088.AnnotazioniColumn.ColumnName)
            End Set
        End Property
        
        Public Property VistoConf_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.VistoConf_IRAPColumn), Me.dt750_088.VistoConf_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.VistoConf_IRAPColumn), value, Me.dt750_088.VistoConf_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresenta_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresenta_IRAPColumn), Me.dt750_088.DatPresenta_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatPresenta_IRAPColumn), value, Me.dt750_088.DatPresenta_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumProtTel1_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel1_IRAPColumn), Me.dt750_088.NumProtTel1_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.NumProtTel1_IRAPColumn), value, Me.dt750_088.NumProtTel1_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumProtTel2_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel2_IRAPColumn), Me.dt750_088.NumProtTel2_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.NumProtTel2_IRAPColumn), value, Me.dt750_088.NumProtTel2_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoPres_IRAP() As Short 
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.TipoPres_IRAPColumn), Me.dt750_088.TipoPres_IRAPColumn.ColumnName)
            End Get
            Set
               If Not "0|1|2|3|4".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna TipoPres_IRAP della tabella 750_088")
                Else
                    Me.SetField(Of Short)(Me(Me.dt750_088.TipoPres_IRAPColumn), value, Me.dt750_088.TipoPres_IRAPColumn.ColumnName)
                 End If
            End Set
        End Property
        
        Public Property InvioAvviso_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAvviso_IRAPColumn), Me.dt750_088.InvioAvviso_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.InvioAvviso_IRAPColumn), value, Me.dt750_088.InvioAvviso_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicezAvviso_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAvviso_IRAPColumn), Me.dt750_088.RicezAvviso_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RicezAvviso_IRAPColumn), value, Me.dt750_088.RicezAvviso_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property InvioAltreCom_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAltreCom_IRAPColumn), Me.dt750_088.InvioAltreCom_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.InvioAltreCom_IRAPColumn), value, Me.dt750_088.InvioAltreCom_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicezAltreCom_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAltreCom_IRAPColumn), Me.dt750_088.RicezAltreCom_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RicezAltreCom_IRAPColumn), value, Me.dt750_088.RicezAltreCom_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Scartata_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Scartata_IRAPColumn), Me.dt750_088.Scartata_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Scartata_IRAPColumn), value, Me.dt750_088.Scartata_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Data() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_DataColumn), Me.dt750_088.Var_DataColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_DataColumn), value, Me.dt750_088.Var_DataColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Ora() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_OraColumn), Me.dt750_088.Var_OraColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_OraColumn), value, Me.dt750_088.Var_OraColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOpColumn), Me.dt750_088.Var_SiglaOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_SiglaOpColumn), value, Me.dt750_088.Var_SiglaOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Data_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_StudiColumn), Me.dt750_088.Var_Data_StudiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_Data_StudiColumn), value, Me.dt750_088.Var_Data_StudiColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Ora_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_StudiColumn), Me.dt750_088.Var_Ora_StudiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_Ora_StudiColumn), value, Me.dt750_088.Var_Ora_StudiColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOp_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_StudiColumn), Me.dt750_088.Var_SiglaOp_StudiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_SiglaOp_StudiColumn), value, Me.dt750_088.Var_SiglaOp_StudiColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Data_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_RedColumn), Me.dt750_088.Var_Data_RedColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_Data_RedColumn), value, Me.dt750_088.Var_Data_RedColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Ora_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_RedColumn), Me.dt750_088.Var_Ora_RedColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_Ora_RedColumn), value, Me.dt750_088.Var_Ora_RedColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOp_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_RedColumn), Me.dt750_088.Var_SiglaOp_RedColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_SiglaOp_RedColumn), value, Me.dt750_088.Var_SiglaOp_RedColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatCtrlColumn), Me.dt750_088.DatCtrlColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatCtrlColumn), value, Me.dt750_088.DatCtrlColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraCtrlColumn), Me.dt750_088.OraCtrlColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.OraCtrlColumn), value, Me.dt750_088.OraCtrlColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property SiglaOpCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOpCtrlColumn), Me.dt750_088.SiglaOpCtrlColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOpCtrlColumn), value, Me.dt750_088.SiglaOpCtrlColumn.ColumnName)
            End Set
        End Property
        
        Public Property Data_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Data_StaColumn), Me.dt750_088.Data_StaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Data_StaColumn), value, Me.dt750_088.Data_StaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ora_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ora_StaColumn), Me.dt750_088.Ora_StaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Ora_StaColumn), value, Me.dt750_088.Ora_StaColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_StaColumn), Me.dt750_088.SiglaOp_StaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_StaColumn), value, Me.dt750_088.SiglaOp_StaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarFornColumn), Me.dt750_088.DatVarFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarFornColumn), value, Me.dt750_088.DatVarFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarFornColumn), Me.dt750_088.OraVarFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarFornColumn), value, Me.dt750_088.OraVarFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sca() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_ScaColumn), Me.dt750_088.SiglaOp_ScaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_ScaColumn), value, Me.dt750_088.SiglaOp_ScaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Data_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_IrapColumn), Me.dt750_088.Var_Data_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_Data_IrapColumn), value, Me.dt750_088.Var_Data_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Ora_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_IrapColumn), Me.dt750_088.Var_Ora_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_Ora_IrapColumn), value, Me.dt750_088.Var_Ora_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOp_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_IrapColumn), Me.dt750_088.Var_SiglaOp_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_SiglaOp_IrapColumn), value, Me.dt750_088.Var_SiglaOp_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCtrl_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatCtrl_IrapColumn), Me.dt750_088.DatCtrl_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatCtrl_IrapColumn), value, Me.dt750_088.DatCtrl_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraCtrl_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraCtrl_IrapColumn), Me.dt750_088.OraCtrl_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraCtrl_IrapColumn), value, Me.dt750_088.OraCtrl_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOpCtrl_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOpCtrl_IrapColumn), Me.dt750_088.SiglaOpCtrl_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOpCtrl_IrapColumn), value, Me.dt750_088.SiglaOpCtrl_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Data_Sta_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Data_Sta_IrapColumn), Me.dt750_088.Data_Sta_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Data_Sta_IrapColumn), value, Me.dt750_088.Data_Sta_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ora_Sta_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ora_Sta_IrapColumn), Me.dt750_088.Ora_Sta_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Ora_Sta_IrapColumn), value, Me.dt750_088.Ora_Sta_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sta_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_Sta_IrapColumn), Me.dt750_088.SiglaOp_Sta_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_Sta_IrapColumn), value, Me.dt750_088.SiglaOp_Sta_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarForn_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarForn_IrapColumn), Me.dt750_088.DatVarForn_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarForn_IrapColumn), value, Me.dt750_088.DatVarForn_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarForn_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarForn_IrapColumn), Me.dt750_088.OraVarForn_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarForn_IrapColumn), value, Me.dt750_088.OraVarForn_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sca_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_Sca_IrapColumn), Me.dt750_088.SiglaOp_Sca_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_Sca_IrapColumn), value, Me.dt750_088.SiglaOp_Sca_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompTer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTerColumn), Me.dt750_088.CompTerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTerColumn), value, Me.dt750_088.CompTerColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompFab() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFabColumn), Me.dt750_088.CompFabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFabColumn), value, Me.dt750_088.CompFabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Messaggi() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.MessaggiColumn), Me.dt750_088.MessaggiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.MessaggiColumn), value, Me.dt750_088.MessaggiColumn.ColumnName)
            End Set
        End Property
        
        Public Property EseguiMes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.EseguiMesColumn), Me.dt750_088.EseguiMesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.EseguiMesColumn), value, Me.dt750_088.EseguiMesColumn.ColumnName)
            End Set
        End Property
        
        Public Property GestF24() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.GestF24Column), Me.dt750_088.GestF24Column.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna GestF24 della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.GestF24Column), value, Me.dt750_088.GestF24Column.ColumnName)
                End If
            End Set
        End Property
        
        Public Property DaCalcolare() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DaCalcolareColumn), Me.dt750_088.DaCalcolareColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DaCalcolareColumn), value, Me.dt750_088.DaCalcolareColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_F_CFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_F_CFCColumn), Me.dt750_088.NumS_F_CFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_F_CFCColumn), value, Me.dt750_088.NumS_F_CFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_G_CFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_G_CFCColumn), Me.dt750_088.NumS_G_CFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_G_CFCColumn), value, Me.dt750_088.NumS_G_CFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumIns_Ter() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_TerColumn), Me.dt750_088.NumIns_TerColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_TerColumn), value, Me.dt750_088.NumIns_TerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_Ter(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_TerColumn), Me.dt750_088.NumIns_TerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_Fab() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_FabColumn), Me.dt750_088.NumIns_FabColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_FabColumn), value, Me.dt750_088.NumIns_FabColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_Fab(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_FabColumn), Me.dt750_088.NumIns_FabColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RO_I() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IColumn), Me.dt750_088.NumIns_RO_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RO_IColumn), value, Me.dt750_088.NumIns_RO_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RO_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IColumn), Me.dt750_088.NumIns_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RO_II() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IIColumn), Me.dt750_088.NumIns_RO_IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RO_IIColumn), value, Me.dt750_088.NumIns_RO_IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RO_II(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IIColumn), Me.dt750_088.NumIns_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RPColumn), Me.dt750_088.NumIns_RPColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RPColumn), value, Me.dt750_088.NumIns_RPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RPColumn), Me.dt750_088.NumIns_RPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NumIns_RV_I() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RV_IColumn), Me.dt750_088.NumIns_RV_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RV_IColumn), value, Me.dt750_088.NumIns_RV_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RV_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RV_IColumn), Me.dt750_088.NumIns_RV_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RW() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RWColumn), Me.dt750_088.NumIns_RWColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RWColumn), value, Me.dt750_088.NumIns_RWColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RW(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RWColumn), Me.dt750_088.NumIns_RWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DicErrRedditi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DicErrRedditiColumn), Me.dt750_088.DicErrRedditiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DicErrRedditiColumn), value, Me.dt750_088.DicErrRedditiColumn.ColumnName)
            End Set
        End Property
        
        Public Property DicErrStudi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DicErrStudiColumn), Me.dt750_088.DicErrStudiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DicErrStudiColumn), value, Me.dt750_088.DicErrStudiColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarRERFRG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarRERFRGColumn), Me.dt750_088.DatVarRERFRGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarRERFRGColumn), value, Me.dt750_088.DatVarRERFRGColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarRERFRG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarRERFRGColumn), Me.dt750_088.OraVarRERFRGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarRERFRGColumn), value, Me.dt750_088.OraVarRERFRGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarGer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarGerColumn), Me.dt750_088.DatVarGerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarGerColumn), value, Me.dt750_088.DatVarGerColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarGer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarGerColumn), Me.dt750_088.OraVarGerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarGerColumn), value, Me.dt750_088.OraVarGerColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasStaUni() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasStaUniColumn), Me.dt750_088.LasStaUniColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasStaUniColumn), value, Me.dt750_088.LasStaUniColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ricalcola750() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ricalcola750Column), Me.dt750_088.Ricalcola750Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Ricalcola750Column), value, Me.dt750_088.Ricalcola750Column.ColumnName)
            End Set
        End Property
        
        Public Property Forzatura_Irap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Forzatura_IrapColumn), Me.dt750_088.Forzatura_IrapColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Forzatura_Irap della tabella 750_088", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_088.Forzatura_IrapColumn), value, Me.dt750_088.Forzatura_IrapColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property SituazPart_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SituazPart_IRAPColumn), Me.dt750_088.SituazPart_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SituazPart_IRAPColumn), value, Me.dt750_088.SituazPart_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIP_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIP_FColumn), Me.dt750_088.CompIP_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIP_FColumn), value, Me.dt750_088.CompIP_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIR_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIR_FColumn), Me.dt750_088.CompIR_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIR_FColumn), value, Me.dt750_088.CompIR_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIS_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIS_FColumn), Me.dt750_088.CompIS_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIS_FColumn), value, Me.dt750_088.CompIS_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasIrapBase() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapBaseColumn), Me.dt750_088.LasIrapBaseColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasIrapBaseColumn), value, Me.dt750_088.LasIrapBaseColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasIrapIP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapIPColumn), Me.dt750_088.LasIrapIPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasIrapIPColumn), value, Me.dt750_088.LasIrapIPColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasIrapIR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapIRColumn), Me.dt750_088.LasIrapIRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasIrapIRColumn), value, Me.dt750_088.LasIrapIRColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasIrapIS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapISColumn), Me.dt750_088.LasIrapISColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasIrapISColumn), value, Me.dt750_088.LasIrapISColumn.ColumnName)
            End Set
        End Property
        
        Public Property Num_Irap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_IrapColumn), Me.dt750_088.Num_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Num_IrapColumn), value, Me.dt750_088.Num_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Num_Irap_SezV() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_Irap_SezVColumn), Me.dt750_088.Num_Irap_SezVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Num_Irap_SezVColumn), value, Me.dt750_088.Num_Irap_SezVColumn.ColumnName)
            End Set
        End Property
        
        Public Property Num_IrapIR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_IrapIRColumn), Me.dt750_088.Num_IrapIRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Num_IrapIRColumn), value, Me.dt750_088.Num_IrapIRColumn.ColumnName)
            End Set
        End Property
        
        Public Property Num_IrapIS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_IrapISColumn), Me.dt750_088.Num_IrapISColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Num_IrapISColumn), value, Me.dt750_088.Num_IrapISColumn.ColumnName)
            End Set
        End Property
        
        Public Property BlackOut() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.BlackOutColumn), Me.dt750_088.BlackOutColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.BlackOutColumn), value, Me.dt750_088.BlackOutColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarF24() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarF24Column), Me.dt750_088.DatVarF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarF24Column), value, Me.dt750_088.DatVarF24Column.ColumnName)
            End Set
        End Property
        
        Public Property OraVarF24() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarF24Column), Me.dt750_088.OraVarF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarF24Column), value, Me.dt750_088.OraVarF24Column.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettYesColumn), Me.dt750_088.ChkLst_LettYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettYesColumn), value, Me.dt750_088.ChkLst_LettYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettNoColumn), Me.dt750_088.ChkLst_LettNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettNoColumn), value, Me.dt750_088.ChkLst_LettNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettUnNecColumn), Me.dt750_088.ChkLst_LettUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettUnNecColumn), value, Me.dt750_088.ChkLst_LettUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DocYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DocYesColumn), Me.dt750_088.ChkLst_DocYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_DocYesColumn), value, Me.dt750_088.ChkLst_DocYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DocNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DocNoColumn), Me.dt750_088.ChkLst_DocNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_DocNoColumn), value, Me.dt750_088.ChkLst_DocNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DocUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DocUnNecColumn), Me.dt750_088.ChkLst_DocUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_DocUnNecColumn), value, Me.dt750_088.ChkLst_DocUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConvYesColumn), Me.dt750_088.ChkLst_ConvYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ConvYesColumn), value, Me.dt750_088.ChkLst_ConvYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConvNoColumn), Me.dt750_088.ChkLst_ConvNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ConvNoColumn), value, Me.dt750_088.ChkLst_ConvNoColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

        Public Property ChkLst_ConvUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_ConvUnNecColumn), Me.dt750_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_ConvUnNecColumn), value, Me.dt750_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AnagYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AnagYesColumn), Me.dt750_088.ChkLst_AnagYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AnagYesColumn), value, Me.dt750_088.ChkLst_AnagYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AnagNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AnagNoColumn), Me.dt750_088.ChkLst_AnagNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AnagNoColumn), value, Me.dt750_088.ChkLst_AnagNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AnagUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AnagUnNecColumn), Me.dt750_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AnagUnNecColumn), value, Me.dt750_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_RappYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_RappYesColumn), Me.dt750_088.ChkLst_RappYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_RappYesColumn), value, Me.dt750_088.ChkLst_RappYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_RappNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_RappNoColumn), Me.dt750_088.ChkLst_RappNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_RappNoColumn), value, Me.dt750_088.ChkLst_RappNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_RappUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_RappUnNecColumn), Me.dt750_088.ChkLst_RappUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_RappUnNecColumn), value, Me.dt750_088.ChkLst_RappUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AmmYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AmmYesColumn), Me.dt750_088.ChkLst_AmmYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AmmYesColumn), value, Me.dt750_088.ChkLst_AmmYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AmmNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AmmNoColumn), Me.dt750_088.ChkLst_AmmNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AmmNoColumn), value, Me.dt750_088.ChkLst_AmmNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AmmUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AmmUnNecColumn), Me.dt750_088.ChkLst_AmmUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AmmUnNecColumn), value, Me.dt750_088.ChkLst_AmmUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_SociYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_SociYesColumn), Me.dt750_088.ChkLst_SociYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_SociYesColumn), value, Me.dt750_088.ChkLst_SociYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_SociNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_SociNoColumn), Me.dt750_088.ChkLst_SociNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_SociNoColumn), value, Me.dt750_088.ChkLst_SociNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_SociUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_SociUnNecColumn), Me.dt750_088.ChkLst_SociUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_SociUnNecColumn), value, Me.dt750_088.ChkLst_SociUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_PartYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_PartYesColumn), Me.dt750_088.ChkLst_PartYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_PartYesColumn), value, Me.dt750_088.ChkLst_PartYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_PartNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_PartNoColumn), Me.dt750_088.ChkLst_PartNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_PartNoColumn), value, Me.dt750_088.ChkLst_PartNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_PartUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_PartUnNecColumn), Me.dt750_088.ChkLst_PartUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_PartUnNecColumn), value, Me.dt750_088.ChkLst_PartUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraDaF24Yes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraDaF24YesColumn), Me.dt750_088.ChkLst_TraDaF24YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraDaF24YesColumn), value, Me.dt750_088.ChkLst_TraDaF24YesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraDaF24No() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraDaF24NoColumn), Me.dt750_088.ChkLst_TraDaF24NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraDaF24NoColumn), value, Me.dt750_088.ChkLst_TraDaF24NoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraDaF24UnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraDaF24UnNecColumn), Me.dt750_088.ChkLst_TraDaF24UnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraDaF24UnNecColumn), value, Me.dt750_088.ChkLst_TraDaF24UnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_GetImmoYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_GetImmoYesColumn), Me.dt750_088.ChkLst_GetImmoYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_GetImmoYesColumn), value, Me.dt750_088.ChkLst_GetImmoYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_GetImmoNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_GetImmoNoColumn), Me.dt750_088.ChkLst_GetImmoNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_GetImmoNoColumn), value, Me.dt750_088.ChkLst_GetImmoNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_GetImmoUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_GetImmoUnNecColumn), Me.dt750_088.ChkLst_GetImmoUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_GetImmoUnNecColumn), value, Me.dt750_088.ChkLst_GetImmoUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraIvaYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraIvaYesColumn), Me.dt750_088.ChkLst_TraIvaYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraIvaYesColumn), value, Me.dt750_088.ChkLst_TraIvaYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraIvaNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraIvaNoColumn), Me.dt750_088.ChkLst_TraIvaNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraIvaNoColumn), value, Me.dt750_088.ChkLst_TraIvaNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraIvaUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraIvaUnNecColumn), Me.dt750_088.ChkLst_TraIvaUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraIvaUnNecColumn), value, Me.dt750_088.ChkLst_TraIvaUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraImpYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraImpYesColumn), Me.dt750_088.ChkLst_TraImpYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraImpYesColumn), value, Me.dt750_088.ChkLst_TraImpYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraImpNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraImpNoColumn), Me.dt750_088.ChkLst_TraImpNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraImpNoColumn), value, Me.dt750_088.ChkLst_TraImpNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraImpUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraImpUnNecColumn), Me.dt750_088.ChkLst_TraImpUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraImpUnNecColumn), value, Me.dt750_088.ChkLst_TraImpUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraBilYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraBilYesColumn), Me.dt750_088.ChkLst_TraBilYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraBilYesColumn), value, Me.dt750_088.ChkLst_TraBilYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraBilNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraBilNoColumn), Me.dt750_088.ChkLst_TraBilNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraBilNoColumn), value, Me.dt750_088.ChkLst_TraBilNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraBilUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraBilUnNecColumn), Me.dt750_088.ChkLst_TraBilUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraBilUnNecColumn), value, Me.dt750_088.ChkLst_TraBilUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraContYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraContYesColumn), Me.dt750_088.ChkLst_TraContYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraContYesColumn), value, Me.dt750_088.ChkLst_TraContYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraContNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraContNoColumn), Me.dt750_088.ChkLst_TraContNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraContNoColumn), value, Me.dt750_088.ChkLst_TraContNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraContUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraContUnNecColumn), Me.dt750_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraContUnNecColumn), value, Me.dt750_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_PagheYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PagheYesColumn), Me.dt750_088.ChkLst_PagheYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_PagheYesColumn), value, Me.dt750_088.ChkLst_PagheYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_PagheNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PagheNoColumn), Me.dt750_088.ChkLst_PagheNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_PagheNoColumn), value, Me.dt750_088.ChkLst_PagheNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_PagheUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PagheUnNecColumn), Me.dt750_088.ChkLst_PagheUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_PagheUnNecColumn), value, Me.dt750_088.ChkLst_PagheUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaRFRGYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaRFRGYesColumn), Me.dt750_088.ChkLst_QuaRFRGYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaRFRGYesColumn), value, Me.dt750_088.ChkLst_QuaRFRGYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaRFRGNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaRFRGNoColumn), Me.dt750_088.ChkLst_QuaRFRGNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaRFRGNoColumn), value, Me.dt750_088.ChkLst_QuaRFRGNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaRFRGUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaRFRGUnNecColumn), Me.dt750_088.ChkLst_QuaRFRGUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaRFRGUnNecColumn), value, Me.dt750_088.ChkLst_QuaRFRGUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ISAYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ISAYesColumn), Me.dt750_088.ChkLst_ISAYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ISAYesColumn), value, Me.dt750_088.ChkLst_ISAYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ISANo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ISANoColumn), Me.dt750_088.ChkLst_ISANoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ISANoColumn), value, Me.dt750_088.ChkLst_ISANoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ISAUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ISAUnNecColumn), Me.dt750_088.ChkLst_ISAUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ISAUnNecColumn), value, Me.dt750_088.ChkLst_ISAUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnomYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnomYesColumn), Me.dt750_088.ChkLst_AnomYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_AnomYesColumn), value, Me.dt750_088.ChkLst_AnomYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnomNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnomNoColumn), Me.dt750_088.ChkLst_AnomNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_AnomNoColumn), value, Me.dt750_088.ChkLst_AnomNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnomUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnomUnNecColumn), Me.dt750_088.ChkLst_AnomUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_AnomUnNecColumn), value, Me.dt750_088.ChkLst_AnomUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_CompYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompYesColumn), Me.dt750_088.ChkLst_CompYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_CompYesColumn), value, Me.dt750_088.ChkLst_CompYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_CompNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompNoColumn), Me.dt750_088.ChkLst_CompNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_CompNoColumn), value, Me.dt750_088.ChkLst_CompNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_CompUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompUnNecColumn), Me.dt750_088.ChkLst_CompUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_CompUnNecColumn), value, Me.dt750_088.ChkLst_CompUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraInF24Yes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraInF24YesColumn), Me.dt750_088.ChkLst_TraInF24YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraInF24YesColumn), value, Me.dt750_088.ChkLst_TraInF24YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraInF24No() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraInF24NoColumn), Me.dt750_088.ChkLst_TraInF24NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraInF24NoColumn), value, Me.dt750_088.ChkLst_TraInF24NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraInF24UnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraInF24UnNecColumn), Me.dt750_088.ChkLst_TraInF24UnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraInF24UnNecColumn), value, Me.dt750_088.ChkLst_TraInF24UnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaVerYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaVerYesColumn), Me.dt750_088.ChkLst_QuaVerYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaVerYesColumn), value, Me.dt750_088.ChkLst_QuaVerYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaVerNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaVerNoColumn), Me.dt750_088.ChkLst_QuaVerNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaVerNoColumn), value, Me.dt750_088.ChkLst_QuaVerNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaVerUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaVerUnNecColumn), Me.dt750_088.ChkLst_QuaVerUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaVerUnNecColumn), value, Me.dt750_088.ChkLst_QuaVerUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraRH740Yes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraRH740YesColumn), Me.dt750_088.ChkLst_TraRH740YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraRH740YesColumn), value, Me.dt750_088.ChkLst_TraRH740YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraRH740No() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraRH740NoColumn), Me.dt750_088.ChkLst_TraRH740NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraRH740NoColumn), value, Me.dt750_088.ChkLst_TraRH740NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraRH740UnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraRH740UnNecColumn), Me.dt750_088.ChkLst_TraRH740UnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraRH740UnNecColumn), value, Me.dt750_088.ChkLst_TraRH740UnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_StRipUtYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_StRipUtYesColumn), Me.dt750_088.ChkLst_StRipUtYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_StRipUtYesColumn), value, Me.dt750_088.ChkLst_StRipUtYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_StRipUtNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_StRipUtNoColumn), Me.dt750_088.ChkLst_StRipUtNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_StRipUtNoColumn), value, Me.dt750_088.ChkLst_StRipUtNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_StRipUtUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_StRipUtUnNecColumn), Me.dt750_088.ChkLst_StRipUtUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_StRipUtUnNecColumn), value, Me.dt750_088.ChkLst_StRipUtUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTelYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTelYesColumn), Me.dt750_088.ChkLst_ImpTelYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTelYesColumn), value, Me.dt750_088.ChkLst_ImpTelYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTelNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTelNoColumn), Me.dt750_088.ChkLst_ImpTelNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTelNoColumn), value, Me.dt750_088.ChkLst_ImpTelNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTelUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTelUnNecColumn), Me.dt750_088.ChkLst_ImpTelUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTelUnNecColumn), value, Me.dt750_088.ChkLst_ImpTelUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTel_IYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTel_IYesColumn), Me.dt750_088.ChkLst_ImpTel_IYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTel_IYesColumn), value, Me.dt750_088.ChkLst_ImpTel_IYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTel_INo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTel_INoColumn), Me.dt750_088.ChkLst_ImpTel_INoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTel_INoColumn), value, Me.dt750_088.ChkLst_ImpTel_INoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTel_IUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTel_IUnNecColumn), Me.dt750_088.ChkLst_ImpTel_IUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTel_IUnNecColumn), value, Me.dt750_088.ChkLst_ImpTel_IUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettSalYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettSalYesColumn), Me.dt750_088.ChkLst_LettSalYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettSalYesColumn), value, Me.dt750_088.ChkLst_LettSalYesColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property OraVarOmn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarOmnColumn), Me.dt750_088.OraVarOmnColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarOmnColumn), value, Me.dt750_088.OraVarOmnColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataF24() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_DataF24Column), Me.dt750_088.Var_DataF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataF24Column), value, Me.dt750_088.Var_DataF24Column.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraF24() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_OraF24Column), Me.dt750_088.Var_OraF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraF24Column), value, Me.dt750_088.Var_OraF24Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfDaF24() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NoTrasfDaF24Column), Me.dt750_088.NoTrasfDaF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NoTrasfDaF24Column), value, Me.dt750_088.NoTrasfDaF24Column.ColumnName)
            End Set
        End Property
        
        Public Property TrasfDaF24Avvenuto() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.TrasfDaF24AvvenutoColumn), Me.dt750_088.TrasfDaF24AvvenutoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.TrasfDaF24AvvenutoColumn), value, Me.dt750_088.TrasfDaF24AvvenutoColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarTraIva() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarTraIvaColumn), Me.dt750_088.DatVarTraIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarTraIvaColumn), value, Me.dt750_088.DatVarTraIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarTraIva() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarTraIvaColumn), Me.dt750_088.OraVarTraIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarTraIvaColumn), value, Me.dt750_088.OraVarTraIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataImp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_DataImpColumn), Me.dt750_088.Var_DataImpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataImpColumn), value, Me.dt750_088.Var_DataImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraImp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_OraImpColumn), Me.dt750_088.Var_OraImpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraImpColumn), value, Me.dt750_088.Var_OraImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataBil() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_DataBilColumn), Me.dt750_088.Var_DataBilColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataBilColumn), value, Me.dt750_088.Var_DataBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraBil() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_OraBilColumn), Me.dt750_088.Var_OraBilColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraBilColumn), value, Me.dt750_088.Var_OraBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataContab() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_DataContabColumn), Me.dt750_088.Var_DataContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataContabColumn), value, Me.dt750_088.Var_DataContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraContab() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_OraContabColumn), Me.dt750_088.Var_OraContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraContabColumn), value, Me.dt750_088.Var_OraContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarPaghe() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarPagheColumn), Me.dt750_088.DatVarPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarPagheColumn), value, Me.dt750_088.DatVarPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarPaghe() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarPagheColumn), Me.dt750_088.OraVarPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarPagheColumn), value, Me.dt750_088.OraVarPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarTraRH740() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarTraRH740Column), Me.dt750_088.DatVarTraRH740Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarTraRH740Column), value, Me.dt750_088.DatVarTraRH740Column.ColumnName)
            End Set
        End Property
        
        Public Property OraVarTraRH740() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarTraRH740Column), Me.dt750_088.OraVarTraRH740Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarTraRH740Column), value, Me.dt750_088.OraVarTraRH740Column.ColumnName)
            End Set
        End Property
        
        Public Property PeriodoUtDal() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.PeriodoUtDalColumn), Me.dt750_088.PeriodoUtDalColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PeriodoUtDalColumn), value, Me.dt750_088.PeriodoUtDalColumn.ColumnName)
            End Set
        End Property
        
        Public Property PeriodoUtAl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.PeriodoUtAlColumn), Me.dt750_088.PeriodoUtAlColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PeriodoUtAlColumn), value, Me.dt750_088.PeriodoUtAlColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConsideraVersato() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.ConsideraVersatoColumn), Me.dt750_088.ConsideraVersatoColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ConsideraVersato della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.ConsideraVersatoColumn), value, Me.dt750_088.ConsideraVersatoColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property AssenzaStudiCompF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.AssenzaStudiCompFColumn), Me.dt750_088.AssenzaStudiCompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.AssenzaStudiCompFColumn), value, Me.dt750_088.AssenzaStudiCompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property AssenzaStudiCompG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.AssenzaStudiCompGColumn), Me.dt750_088.AssenzaStudiCompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.AssenzaStudiCompGColumn), value, Me.dt750_088.AssenzaStudiCompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property InvioAltreCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAltreComColumn), Me.dt750_088.InvioAltreComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.InvioAltreComColumn), value, Me.dt750_088.InvioAltreComColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicezAltreCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAltreComColumn), Me.dt750_088.RicezAltreComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RicezAltreComColumn), value, Me.dt750_088.RicezAltreComColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraImpCalc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.ChkLst_TraImpCalcColumn), Me.dt750_088.ChkLst_TraImpCalcColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ChkLst_TraImpCalc della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.ChkLst_TraImpCalcColumn), value, Me.dt750_088.ChkLst_TraImpCalcColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property CodFisInt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CodFisIntColumn), Me.dt750_088.CodFisIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CodFisIntColumn), value, Me.dt750_088.CodFisIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognomeInt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CognomeIntColumn), Me.dt750_088.CognomeIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CognomeIntColumn), value, Me.dt750_088.CognomeIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeInt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NomeIntColumn), Me.dt750_088.NomeIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NomeIntColumn), value, Me.dt750_088.NomeIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property FirmaInt() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.FirmaIntColumn), Me.dt750_088.FirmaIntColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FirmaInt della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.FirmaIntColumn), value, Me.dt750_088.FirmaIntColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TitoloInt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.TitoloIntColumn), Me.dt750_088.TitoloIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.TitoloIntColumn), value, Me.dt750_088.TitoloIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFisInt_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CodFisInt_IRAPColumn), Me.dt750_088.CodFisInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CodFisInt_IRAPColumn), value, Me.dt750_088.CodFisInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognomeInt_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CognomeInt_IRAPColumn), Me.dt750_088.CognomeInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CognomeInt_IRAPColumn), value, Me.dt750_088.CognomeInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeInt_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NomeInt_IRAPColumn), Me.dt750_088.NomeInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NomeInt_IRAPColumn), value, Me.dt750_088.NomeInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property FirmaInt_IRAP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.FirmaInt_IRAPColumn), Me.dt750_088.FirmaInt_IRAPColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FirmaInt_IRAP della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.FirmaInt_IRAPColumn), value, Me.dt750_088.FirmaInt_IRAPColumn.ColumnName)
                End If
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property TitoloInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.TitoloInt_IRAPColumn), Me.dt750_088.TitoloInt_IRAPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.TitoloInt_IRAPColumn), value, Me.dt750_088.TitoloInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_StartUp() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_StartUpColumn), Me.dt750_088.NumS_StartUpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumS_StartUpColumn), value, Me.dt750_088.NumS_StartUpColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_ZFU() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_ZFUColumn), Me.dt750_088.NumS_ZFUColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumS_ZFUColumn), value, Me.dt750_088.NumS_ZFUColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_ZES() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_ZESColumn), Me.dt750_088.NumS_ZESColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumS_ZESColumn), value, Me.dt750_088.NumS_ZESColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpTelem() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ImpTelemColumn), Me.dt750_088.ImpTelemColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.ImpTelemColumn), value, Me.dt750_088.ImpTelemColumn.ColumnName)
            End Set
        End Property
        
        Public Property DichStudiChiusa() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DichStudiChiusaColumn), Me.dt750_088.DichStudiChiusaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DichStudiChiusaColumn), value, Me.dt750_088.DichStudiChiusaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DichStudiAnamalia() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DichStudiAnamaliaColumn), Me.dt750_088.DichStudiAnamaliaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DichStudiAnamaliaColumn), value, Me.dt750_088.DichStudiAnamaliaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DichStudiStampata() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DichStudiStampataColumn), Me.dt750_088.DichStudiStampataColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DichStudiStampataColumn), value, Me.dt750_088.DichStudiStampataColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompTR() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Old_CompTRColumn), Me.dt750_088.Old_CompTRColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.Old_CompTRColumn), value, Me.dt750_088.Old_CompTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property Calcolo_FRedditi() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.Calcolo_FRedditiColumn), Me.dt750_088.Calcolo_FRedditiColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo_FRedditi della tabella 750_088", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_088.Calcolo_FRedditiColumn), value, Me.dt750_088.Calcolo_FRedditiColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Calcolo_FIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.Calcolo_FIrapColumn), Me.dt750_088.Calcolo_FIrapColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo_FIrap della tabella 750_088", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_088.Calcolo_FIrapColumn), value, Me.dt750_088.Calcolo_FIrapColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property NumOPSezI() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumOPSezIColumn), Me.dt750_088.NumOPSezIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumOPSezIColumn), value, Me.dt750_088.NumOPSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property StaSoloCol() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StaSoloColColumn), Me.dt750_088.StaSoloColColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StaSoloCol della tabella 750_088", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_088.StaSoloColColumn), value, Me.dt750_088.StaSoloColColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property DicCompilata() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DicCompilataColumn), Me.dt750_088.DicCompilataColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DicCompilataColumn), value, Me.dt750_088.DicCompilataColumn.ColumnName)
            End Set
        End Property
        
        Public Property DicCompilata_Irap() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DicCompilata_IrapColumn), Me.dt750_088.DicCompilata_IrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DicCompilata_IrapColumn), value, Me.dt750_088.DicCompilata_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresDichIntRed() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatPresDichIntRedColumn), Me.dt750_088.DatPresDichIntRedColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DatPresDichIntRedColumn), value, Me.dt750_088.DatPresDichIntRedColumn.ColumnName)
            End Set
        End Property
        
        Public Property StabOrg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.StabOrgColumn), Me.dt750_088.StabOrgColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StabOrgColumn), value, Me.dt750_088.StabOrgColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumModSocAgr() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumModSocAgrColumn), Me.dt750_088.NumModSocAgrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumModSocAgrColumn), value, Me.dt750_088.NumModSocAgrColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumIns_RH() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RHColumn), Me.dt750_088.NumIns_RHColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RHColumn), value, Me.dt750_088.NumIns_RHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RH(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RHColumn), Me.dt750_088.NumIns_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RL() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RLColumn), Me.dt750_088.NumIns_RLColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RLColumn), value, Me.dt750_088.NumIns_RLColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RL(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RLColumn), Me.dt750_088.NumIns_RLColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezI() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIColumn), Me.dt750_088.NumIns_RMSezIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezIColumn), value, Me.dt750_088.NumIns_RMSezIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezI(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIColumn), Me.dt750_088.NumIns_RMSezIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezII() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIIColumn), Me.dt750_088.NumIns_RMSezIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezIIColumn), value, Me.dt750_088.NumIns_RMSezIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIIColumn), Me.dt750_088.NumIns_RMSezIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezIII() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIIIColumn), Me.dt750_088.NumIns_RMSezIIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezIIIColumn), value, Me.dt750_088.NumIns_RMSezIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezIII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIIIColumn), Me.dt750_088.NumIns_RMSezIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIVColumn), Me.dt750_088.NumIns_RMSezIVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezIVColumn), value, Me.dt750_088.NumIns_RMSezIVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezIV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIVColumn), Me.dt750_088.NumIns_RMSezIVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVColumn), Me.dt750_088.NumIns_RMSezVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezVColumn), value, Me.dt750_088.NumIns_RMSezVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVColumn), Me.dt750_088.NumIns_RMSezVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezVI() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVIColumn), Me.dt750_088.NumIns_RMSezVIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezVIColumn), value, Me.dt750_088.NumIns_RMSezVIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezVI(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVIColumn), Me.dt750_088.NumIns_RMSezVIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezVII() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVIIColumn), Me.dt750_088.NumIns_RMSezVIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezVIIColumn), value, Me.dt750_088.NumIns_RMSezVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezVII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVIIColumn), Me.dt750_088.NumIns_RMSezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumX() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumXColumn), Me.dt750_088.NumXColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumXColumn), value, Me.dt750_088.NumXColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumRighiXSezII() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumRighiXSezIIColumn), Me.dt750_088.NumRighiXSezIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumRighiXSezIIColumn), value, Me.dt750_088.NumRighiXSezIIColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_CompAnnoNo.
        '''</summary>
        Public Property ChkLst_CompAnnoNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompAnnoNoColumn), Me.dt750_088.ChkLst_CompAnnoNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_CompAnnoNoColumn), value, Me.dt750_088.ChkLst_CompAnnoNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ConF24SalYes.
        '''</summary>
        Public Property ChkLst_ConF24SalYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24SalYesColumn), Me.dt750_088.ChkLst_ConF24SalYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ConF24SalYesColumn), value, Me.dt750_088.ChkLst_ConF24SalYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ConF24SalNo.
        '''</summary>
        Public Property ChkLst_ConF24SalNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24SalNoColumn), Me.dt750_088.ChkLst_ConF24SalNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ConF24SalNoColumn), value, Me.dt750_088.ChkLst_ConF24SalNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ConF24AccYes.
        '''</summary>
        Public Property ChkLst_ConF24AccYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24AccYesColumn), Me.dt750_088.ChkLst_ConF24AccYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ConF24AccYesColumn), value, Me.dt750_088.ChkLst_ConF24AccYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ConF24AccNo.
        '''</summary>
        Public Property ChkLst_ConF24AccNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24AccNoColumn), Me.dt750_088.ChkLst_ConF24AccNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ConF24AccNoColumn), value, Me.dt750_088.ChkLst_ConF24AccNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_RitenSubYes.
        '''</summary>
        Public Property ChkLst_RitenSubYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RitenSubYesColumn), Me.dt750_088.ChkLst_RitenSubYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_RitenSubYesColumn), value, Me.dt750_088.ChkLst_RitenSubYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_RitenSubNo.
        '''</summary>
        Public Property ChkLst_RitenSubNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RitenSubNoColumn), Me.dt750_088.ChkLst_RitenSubNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_RitenSubNoColumn), value, Me.dt750_088.ChkLst_RitenSubNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_CreImpIndYes.
        '''</summary>
        Public Property ChkLst_CreImpIndYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CreImpIndYesColumn), Me.dt750_088.ChkLst_CreImpIndYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_CreImpIndYesColumn), value, Me.dt750_088.ChkLst_CreImpIndYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_CreImpIndNo.
        '''</summary>
        Public Property ChkLst_CreImpIndNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CreImpIndNoColumn), Me.dt750_088.ChkLst_CreImpIndNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_CreImpIndNoColumn), value, Me.dt750_088.ChkLst_CreImpIndNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_PerdPregYes.
        '''</summary>
        Public Property ChkLst_PerdPregYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PerdPregYesColumn), Me.dt750_088.ChkLst_PerdPregYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_PerdPregYesColumn), value, Me.dt750_088.ChkLst_PerdPregYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_PerdPregNo.
        '''</summary>
        Public Property ChkLst_PerdPregNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PerdPregNoColumn), Me.dt750_088.ChkLst_PerdPregNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_PerdPregNoColumn), value, Me.dt750_088.ChkLst_PerdPregNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_UtiPerPreYes.
        '''</summary>
        Public Property ChkLst_UtiPerPreYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_UtiPerPreYesColumn), Me.dt750_088.ChkLst_UtiPerPreYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_UtiPerPreYesColumn), value, Me.dt750_088.ChkLst_UtiPerPreYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_UtiPerPreNo.
        '''</summary>
        Public Property ChkLst_UtiPerPreNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_UtiPerPreNoColumn), Me.dt750_088.ChkLst_UtiPerPreNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_UtiPerPreNoColumn), value, Me.dt750_088.ChkLst_UtiPerPreNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ContrPosYes.
        '''</summary>
        Public Property ChkLst_ContrPosYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ContrPosYesColumn), Me.dt750_088.ChkLst_ContrPosYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ContrPosYesColumn), value, Me.dt750_088.ChkLst_ContrPosYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ContrPosNo.
        '''</summary>
        Public Property ChkLst_ContrPosNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ContrPosNoColumn), Me.dt750_088.ChkLst_ContrPosNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ContrPosNoColumn), value, Me.dt750_088.ChkLst_ContrPosNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_VistoConYes.
        '''</summary>
        Public Property ChkLst_VistoConYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_VistoConYesColumn), Me.dt750_088.ChkLst_VistoConYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_VistoConYesColumn), value, Me.dt750_088.ChkLst_VistoConYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_VistoConNo.
        '''</summary>
        Public Property ChkLst_VistoConNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_VistoConNoColumn), Me.dt750_088.ChkLst_VistoConNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_VistoConNoColumn), value, Me.dt750_088.ChkLst_VistoConNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: DatChkLst_Redd.
        '''</summary>
        Public Property DatChkLst_Redd() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.DatChkLst_ReddColumn), Me.dt750_088.DatChkLst_ReddColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.DatChkLst_ReddColumn), value, Me.dt750_088.DatChkLst_ReddColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibriContYes.
        '''</summary>
        Public Property ChkLstI_LibriContYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibriContYesColumn), Me.dt750_088.ChkLstI_LibriContYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibriContYesColumn), value, Me.dt750_088.ChkLstI_LibriContYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibriContNo.
        '''</summary>
        Public Property ChkLstI_LibriContNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibriContNoColumn), Me.dt750_088.ChkLstI_LibriContNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibriContNoColumn), value, Me.dt750_088.ChkLstI_LibriContNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibroGiorYes.
        '''</summary>
        Public Property ChkLstI_LibroGiorYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibroGiorYesColumn), Me.dt750_088.ChkLstI_LibroGiorYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibroGiorYesColumn), value, Me.dt750_088.ChkLstI_LibroGiorYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibroGiorNo.
        '''</summary>
        Public Property ChkLstI_LibroGiorNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibroGiorNoColumn), Me.dt750_088.ChkLstI_LibroGiorNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibroGiorNoColumn), value, Me.dt750_088.ChkLstI_LibroGiorNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_RegBeniYes.
        '''</summary>
        Public Property ChkLstI_RegBeniYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_RegBeniYesColumn), Me.dt750_088.ChkLstI_RegBeniYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_RegBeniYesColumn), value, Me.dt750_088.ChkLstI_RegBeniYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_RegBeniNo.
        '''</summary>
        Public Property ChkLstI_RegBeniNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_RegBeniNoColumn), Me.dt750_088.ChkLstI_RegBeniNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_RegBeniNoColumn), value, Me.dt750_088.ChkLstI_RegBeniNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibroInveYes.
        '''</summary>
        Public Property ChkLstI_LibroInveYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibroInveYesColumn), Me.dt750_088.ChkLstI_LibroInveYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibroInveYesColumn), value, Me.dt750_088.ChkLstI_LibroInveYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibroInveNo.
        '''</summary>
        Public Property ChkLstI_LibroInveNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibroInveNoColumn), Me.dt750_088.ChkLstI_LibroInveNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibroInveNoColumn), value, Me.dt750_088.ChkLstI_LibroInveNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_ScritContYes.
        '''</summary>
        Public Property ChkLstI_ScritContYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_ScritContYesColumn), Me.dt750_088.ChkLstI_ScritContYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_ScritContYesColumn), value, Me.dt750_088.ChkLstI_ScritContYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_ScritContNo.
        '''</summary>
        Public Property ChkLstI_ScritContNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_ScritContNoColumn), Me.dt750_088.ChkLstI_ScritContNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_ScritContNoColumn), value, Me.dt750_088.ChkLstI_ScritContNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_RegScrittYes.
        '''</summary>
        Public Property ChkLstI_RegScrittYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_RegScrittYesColumn), Me.dt750_088.ChkLstI_RegScrittYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_RegScrittYesColumn), value, Me.dt750_088.ChkLstI_RegScrittYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_RegScrittNo.
        '''</summary>
        Public Property ChkLstI_RegScrittNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_RegScrittNoColumn), Me.dt750_088.ChkLstI_RegScrittNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_RegScrittNoColumn), value, Me.dt750_088.ChkLstI_RegScrittNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_DepBilYes.
        '''</summary>
        Public Property ChkLstI_DepBilYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_DepBilYesColumn), Me.dt750_088.ChkLstI_DepBilYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_DepBilYesColumn), value, Me.dt750_088.ChkLstI_DepBilYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_DepBilNo.
        '''</summary>
        Public Property ChkLstI_DepBilNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_DepBilNoColumn), Me.dt750_088.ChkLstI_DepBilNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_DepBilNoColumn), value, Me.dt750_088.ChkLstI_DepBilNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_BilIrapYes.
        '''</summary>
        Public Property ChkLstI_BilIrapYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_BilIrapYesColumn), Me.dt750_088.ChkLstI_BilIrapYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_BilIrapYesColumn), value, Me.dt750_088.ChkLstI_BilIrapYesColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase



    Partial Public Class _750_088Row
        Inherits DataRowBase

        Public Property StatoMessaggiSOCNOOP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiSOCNOOPColumn), Me.dt750_088.StatoMessaggiSOCNOOPColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiSOCNOOPColumn), value, Me.dt750_088.StatoMessaggiSOCNOOPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRN() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRNColumn), Me.dt750_088.StatoMessaggiRNColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRNColumn), value, Me.dt750_088.StatoMessaggiRNColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRE() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiREColumn), Me.dt750_088.StatoMessaggiREColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiREColumn), value, Me.dt750_088.StatoMessaggiREColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRF() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRFColumn), Me.dt750_088.StatoMessaggiRFColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRFColumn), value, Me.dt750_088.StatoMessaggiRFColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRGColumn), Me.dt750_088.StatoMessaggiRGColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRGColumn), value, Me.dt750_088.StatoMessaggiRGColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRJ() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRJColumn), Me.dt750_088.StatoMessaggiRJColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRJColumn), value, Me.dt750_088.StatoMessaggiRJColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRU() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRUColumn), Me.dt750_088.StatoMessaggiRUColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRUColumn), value, Me.dt750_088.StatoMessaggiRUColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRQ() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRQColumn), Me.dt750_088.StatoMessaggiRQColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRQColumn), value, Me.dt750_088.StatoMessaggiRQColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRA() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRAColumn), Me.dt750_088.StatoMessaggiRAColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRAColumn), value, Me.dt750_088.StatoMessaggiRAColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRB() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRBColumn), Me.dt750_088.StatoMessaggiRBColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRBColumn), value, Me.dt750_088.StatoMessaggiRBColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRD() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRDColumn), Me.dt750_088.StatoMessaggiRDColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRDColumn), value, Me.dt750_088.StatoMessaggiRDColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRT() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRTColumn), Me.dt750_088.StatoMessaggiRTColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRTColumn), value, Me.dt750_088.StatoMessaggiRTColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiFCColumn), Me.dt750_088.StatoMessaggiFCColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiFCColumn), value, Me.dt750_088.StatoMessaggiFCColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiDI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiDIColumn), Me.dt750_088.StatoMessaggiDIColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiDIColumn), value, Me.dt750_088.StatoMessaggiDIColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiEC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiECColumn), Me.dt750_088.StatoMessaggiECColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiECColumn), value, Me.dt750_088.StatoMessaggiECColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRX() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRXColumn), Me.dt750_088.StatoMessaggiRXColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRXColumn), value, Me.dt750_088.StatoMessaggiRXColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiACC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiACCColumn), Me.dt750_088.StatoMessaggiACCColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiACCColumn), value, Me.dt750_088.StatoMessaggiACCColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiDIRCAM() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiDIRCAMColumn), Me.dt750_088.StatoMessaggiDIRCAMColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiDIRCAMColumn), value, Me.dt750_088.StatoMessaggiDIRCAMColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRH() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRHColumn), Me.dt750_088.StatoMessaggiRHColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRHColumn), value, Me.dt750_088.StatoMessaggiRHColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiIP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiIPColumn), Me.dt750_088.StatoMessaggiIPColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiIPColumn), value, Me.dt750_088.StatoMessaggiIPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRPColumn), Me.dt750_088.StatoMessaggiRPColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRPColumn), value, Me.dt750_088.StatoMessaggiRPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRV() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRVColumn), Me.dt750_088.StatoMessaggiRVColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRVColumn), value, Me.dt750_088.StatoMessaggiRVColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRV2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRV2Column), Me.dt750_088.StatoMessaggiRV2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRV2Column), value, Me.dt750_088.StatoMessaggiRV2Column.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiTR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiTRColumn), Me.dt750_088.StatoMessaggiTRColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiTRColumn), value, Me.dt750_088.StatoMessaggiTRColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRL() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRLColumn), Me.dt750_088.StatoMessaggiRLColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRLColumn), value, Me.dt750_088.StatoMessaggiRLColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRM() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRMColumn), Me.dt750_088.StatoMessaggiRMColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRMColumn), value, Me.dt750_088.StatoMessaggiRMColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRW() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRWColumn), Me.dt750_088.StatoMessaggiRWColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRWColumn), value, Me.dt750_088.StatoMessaggiRWColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiROII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiROIIColumn), Me.dt750_088.StatoMessaggiROIIColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiROIIColumn), value, Me.dt750_088.StatoMessaggiROIIColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRSColumn), Me.dt750_088.StatoMessaggiRSColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiRSColumn), value, Me.dt750_088.StatoMessaggiRSColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiOP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiOPColumn), Me.dt750_088.StatoMessaggiOPColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.StatoMessaggiOPColumn), value, Me.dt750_088.StatoMessaggiOPColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEsoneroVC_IRAP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.FlagEsoneroVC_IRAPColumn), Me.dt750_088.FlagEsoneroVC_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_088.FlagEsoneroVC_IRAPColumn), value, Me.dt750_088.FlagEsoneroVC_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property EsoneroVC_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.EsoneroVC_IRAPColumn), Me.dt750_088.EsoneroVC_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_088.EsoneroVC_IRAPColumn), value, Me.dt750_088.EsoneroVC_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property DatVarImpCaFi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarImpCaFiColumn), Me.dt750_088.DatVarImpCaFiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_088.DatVarImpCaFiColumn), value, Me.dt750_088.DatVarImpCaFiColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarImpCaFi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarImpCaFiColumn), Me.dt750_088.OraVarImpCaFiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_088.OraVarImpCaFiColumn), value, Me.dt750_088.OraVarImpCaFiColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_ImpCaFiYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiYesColumn), Me.dt750_088.ChkLst_ImpCaFiYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_ImpCaFiYesColumn), value, Me.dt750_088.ChkLst_ImpCaFiYesColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_ImpCaFiNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiNoColumn), Me.dt750_088.ChkLst_ImpCaFiNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiNoColumn), value, Me.dt750_088.ChkLst_ImpCaFiNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpCaFiUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiUnNecColumn), Me.dt750_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiUnNecColumn), value, Me.dt750_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpCasFiscEseguito() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ImpCasFiscEseguitoColumn), Me.dt750_088.ImpCasFiscEseguitoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ImpCasFiscEseguitoColumn), value, Me.dt750_088.ImpCasFiscEseguitoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIntCorr() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIntCorrColumn), Me.dt750_088.CompIntCorrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIntCorrColumn), value, Me.dt750_088.CompIntCorrColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichIntCorr() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichIntCorrColumn), Me.dt750_088.RichIntCorrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichIntCorrColumn), value, Me.dt750_088.RichIntCorrColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiINTCORR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiINTCORRColumn), Me.dt750_088.StatoMessaggiINTCORRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.StatoMessaggiINTCORRColumn), value, Me.dt750_088.StatoMessaggiINTCORRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarAccRidPrev() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarAccRidPrevColumn), Me.dt750_088.DatVarAccRidPrevColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarAccRidPrevColumn), value, Me.dt750_088.DatVarAccRidPrevColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarAccRidPrev() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarAccRidPrevColumn), Me.dt750_088.OraVarAccRidPrevColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarAccRidPrevColumn), value, Me.dt750_088.OraVarAccRidPrevColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS490() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS490Column), Me.dt750_088.NumS_RighiS490Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS490Column), value, Me.dt750_088.NumS_RighiS490Column.ColumnName)
            End Set
        End Property
        
        Public Property NumS_PatentBox() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_PatentBoxColumn), Me.dt750_088.NumS_PatentBoxColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_PatentBoxColumn), value, Me.dt750_088.NumS_PatentBoxColumn.ColumnName)
            End Set
        End Property
        
        Public Property PresVistoSuperBonus() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.PresVistoSuperBonusColumn), Me.dt750_088.PresVistoSuperBonusColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PresVistoSuperBonusColumn), value, Me.dt750_088.PresVistoSuperBonusColumn.ColumnName)
            End Set
        End Property
        
        Public Property DataAcc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DataAccColumn), Me.dt750_088.DataAccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DataAccColumn), value, Me.dt750_088.DataAccColumn.ColumnName)
            End Set
        End Property
        
        Public Property DataAcc_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DataAcc_IRAPColumn), Me.dt750_088.DataAcc_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DataAcc_IRAPColumn), value, Me.dt750_088.DataAcc_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarImpPDS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarImpPDSColumn), Me.dt750_088.DatVarImpPDSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarImpPDSColumn), value, Me.dt750_088.DatVarImpPDSColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarImpPDS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarImpPDSColumn), Me.dt750_088.OraVarImpPDSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarImpPDSColumn), value, Me.dt750_088.OraVarImpPDSColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpPDSYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSYesColumn), Me.dt750_088.ChkLst_ImpPDSYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpPDSYesColumn), value, Me.dt750_088.ChkLst_ImpPDSYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpPDSNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSNoColumn), Me.dt750_088.ChkLst_ImpPDSNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpPDSNoColumn), value, Me.dt750_088.ChkLst_ImpPDSNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpPDSUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSUnNecColumn), Me.dt750_088.ChkLst_ImpPDSUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpPDSUnNecColumn), value, Me.dt750_088.ChkLst_ImpPDSUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpPDSEseguito() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ImpPDSEseguitoColumn), Me.dt750_088.ImpPDSEseguitoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ImpPDSEseguitoColumn), value, Me.dt750_088.ImpPDSEseguitoColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS45c15() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS45c15Column), Me.dt750_088.NumS_RighiS45c15Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS45c15Column), value, Me.dt750_088.NumS_RighiS45c15Column.ColumnName)
            End Set
        End Property
        
        Public Property StatoArchModRedd() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoArchModReddColumn), Me.dt750_088.StatoArchModReddColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchModRedd della tabella 750_088", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_088.StatoArchModReddColumn), value, Me.dt750_088.StatoArchModReddColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property StatoArchImpRedd() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoArchImpReddColumn), Me.dt750_088.StatoArchImpReddColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchImpRedd della tabella 750_088", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_088.StatoArchImpReddColumn), value, Me.dt750_088.StatoArchImpReddColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property StatoArchProsp() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoArchProspColumn), Me.dt750_088.StatoArchProspColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchProsp della tabella 750_088", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_088.StatoArchProspColumn), value, Me.dt750_088.StatoArchProspColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property DatVarArch() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarArchColumn), Me.dt750_088.DatVarArchColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarArchColumn), value, Me.dt750_088.DatVarArchColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarArch() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarArchColumn), Me.dt750_088.OraVarArchColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarArchColumn), value, Me.dt750_088.OraVarArchColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOpArch() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOpArchColumn), Me.dt750_088.SiglaOpArchColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOpArchColumn), value, Me.dt750_088.SiglaOpArchColumn.ColumnName)
            End Set
        End Property
        
        Public Property Pubblica() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.PubblicaColumn), Me.dt750_088.PubblicaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PubblicaColumn), value, Me.dt750_088.PubblicaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Notifica() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NotificaColumn), Me.dt750_088.NotificaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NotificaColumn), value, Me.dt750_088.NotificaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Sys_NumArcColumn), Me.dt750_088.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Sys_NumArcColumn), value, Me.dt750_088.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_088.Sys_IdentityColumn), Me.dt750_088.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Sys_IdentityColumn), value, Me.dt750_088.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_088.Sys_NumDicColumn), Me.dt750_088.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Sys_NumDicColumn), value, Me.dt750_088.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property _750_001RowParent() As _750_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("750_001750_088")),_750_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("750_001750_088"))
            End Set
        End Property
        
    End Class
    
End Class
