Option Explicit On
Option Strict Off
Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml.XPath
Imports System.Xml.Schema

Partial Public Class ds750_185
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_185DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcCognNom = MyBase.Columns("CognNom")
            Me.dcQualifica = MyBase.Columns("Qualifica")
            Me.dcDatNas = MyBase.Columns("DatNas")
            Me.dcSesso = MyBase.Columns("Sesso")
            Me.dcComNas = MyBase.Columns("ComNas")
            Me.dcProNas = MyBase.Columns("ProNas")
            Me.dcIndRes = MyBase.Columns("IndRes")
            Me.dcCapRes = MyBase.Columns("CapRes")
            Me.dcComRes = MyBase.Columns("ComRes")
            Me.dcProRes = MyBase.Columns("ProRes")
            Me.dcPart = MyBase.Columns("Part")
            Me.dcCodCred_001 = MyBase.Columns("CodCred_001")
            Me.dcAnnoRif_001 = MyBase.Columns("AnnoRif_001")
            Me.dcImpDistr_001 = MyBase.Columns("ImpDistr_001")
            Me.dcQuota_001 = MyBase.Columns("Quota_001")
            Me.dcCodCred_002 = MyBase.Columns("CodCred_002")
            Me.dcAnnoRif_002 = MyBase.Columns("AnnoRif_002")
            Me.dcImpDistr_002 = MyBase.Columns("ImpDistr_002")
            Me.dcQuota_002 = MyBase.Columns("Quota_002")
            Me.dcCodCred_003 = MyBase.Columns("CodCred_003")
            Me.dcAnnoRif_003 = MyBase.Columns("AnnoRif_003")
            Me.dcImpDistr_003 = MyBase.Columns("ImpDistr_003")
            Me.dcQuota_003 = MyBase.Columns("Quota_003")
            Me.dcCodCred_004 = MyBase.Columns("CodCred_004")
            Me.dcAnnoRif_004 = MyBase.Columns("AnnoRif_004")
            Me.dcImpDistr_004 = MyBase.Columns("ImpDistr_004")
            Me.dcQuota_004 = MyBase.Columns("Quota_004")
            Me.dcCodCred_005 = MyBase.Columns("CodCred_005")
            Me.dcAnnoRif_005 = MyBase.Columns("AnnoRif_005")
            Me.dcImpDistr_005 = MyBase.Columns("ImpDistr_005")
            Me.dcQuota_005 = MyBase.Columns("Quota_005")
            Me.dcCodCred_006 = MyBase.Columns("CodCred_006")
            Me.dcAnnoRif_006 = MyBase.Columns("AnnoRif_006")
            Me.dcImpDistr_006 = MyBase.Columns("ImpDistr_006")
            Me.dcQuota_006 = MyBase.Columns("Quota_006")
            Me.dcCodCred_007 = MyBase.Columns("CodCred_007")
            Me.dcAnnoRif_007 = MyBase.Columns("AnnoRif_007")
            Me.dcImpDistr_007 = MyBase.Columns("ImpDistr_007")
            Me.dcQuota_007 = MyBase.Columns("Quota_007")
            Me.dcCodCred_008 = MyBase.Columns("CodCred_008")
            Me.dcAnnoRif_008 = MyBase.Columns("AnnoRif_008")
            Me.dcImpDistr_008 = MyBase.Columns("ImpDistr_008")
            Me.dcQuota_008 = MyBase.Columns("Quota_008")
            Me.dcCodCred_009 = MyBase.Columns("CodCred_009")
            Me.dcAnnoRif_009 = MyBase.Columns("AnnoRif_009")
            Me.dcImpDistr_009 = MyBase.Columns("ImpDistr_009")
            Me.dcQuota_009 = MyBase.Columns("Quota_009")
            Me.dcCodCred_010 = MyBase.Columns("CodCred_010")
            Me.dcAnnoRif_010 = MyBase.Columns("AnnoRif_010")
            Me.dcImpDistr_010 = MyBase.Columns("ImpDistr_010")
            Me.dcQuota_010 = MyBase.Columns("Quota_010")
            Me.dcCodCred_011 = MyBase.Columns("CodCred_011")
            Me.dcAnnoRif_011 = MyBase.Columns("AnnoRif_011")
            Me.dcImpDistr_011 = MyBase.Columns("ImpDistr_011")
            Me.dcQuota_011 = MyBase.Columns("Quota_011")
            Me.dcCodCred_012 = MyBase.Columns("CodCred_012")
            Me.dcAnnoRif_012 = MyBase.Columns("AnnoRif_012")
            Me.dcImpDistr_012 = MyBase.Columns("ImpDistr_012")
            Me.dcQuota_012 = MyBase.Columns("Quota_012")
            Me.dcCodCred_013 = MyBase.Columns("CodCred_013")
            Me.dcAnnoRif_013 = MyBase.Columns("AnnoRif_013")
            Me.dcImpDistr_013 = MyBase.Columns("ImpDistr_013")
            Me.dcQuota_013 = MyBase.Columns("Quota_013")
            Me.dcCodCred_014 = MyBase.Columns("CodCred_014")
            Me.dcAnnoRif_014 = MyBase.Columns("AnnoRif_014")
            Me.dcImpDistr_014 = MyBase.Columns("ImpDistr_014")
            Me.dcQuota_014 = MyBase.Columns("Quota_014")
            Me.dcCodCred_015 = MyBase.Columns("CodCred_015")
            Me.dcAnnoRif_015 = MyBase.Columns("AnnoRif_015")
            Me.dcImpDistr_015 = MyBase.Columns("ImpDistr_015")
            Me.dcQuota_015 = MyBase.Columns("Quota_015")
            Me.dcCodCred_016 = MyBase.Columns("CodCred_016")
            Me.dcAnnoRif_016 = MyBase.Columns("AnnoRif_016")
            Me.dcImpDistr_016 = MyBase.Columns("ImpDistr_016")
            Me.dcQuota_016 = MyBase.Columns("Quota_016")
            Me.dcCodCred_017 = MyBase.Columns("CodCred_017")
            Me.dcAnnoRif_017 = MyBase.Columns("AnnoRif_017")
            Me.dcImpDistr_017 = MyBase.Columns("ImpDistr_017")
            Me.dcQuota_017 = MyBase.Columns("Quota_017")
            Me.dcCodCred_018 = MyBase.Columns("CodCred_018")
            Me.dcAnnoRif_018 = MyBase.Columns("AnnoRif_018")
            Me.dcImpDistr_018 = MyBase.Columns("ImpDistr_018")
            Me.dcQuota_018 = MyBase.Columns("Quota_018")
            Me.dcCodCred_019 = MyBase.Columns("CodCred_019")
            Me.dcAnnoRif_019 = MyBase.Columns("AnnoRif_019")
            Me.dcImpDistr_019 = MyBase.Columns("ImpDistr_019")
            Me.dcQuota_019 = MyBase.Columns("Quota_019")
            Me.dcImpN16Somme = MyBase.Columns("ImpN16Somme")
            Me.dcImpN16Contr = MyBase.Columns("ImpN16Contr")
            Me.dcImpN16Inden = MyBase.Columns("ImpN16Inden")
            Me.dcImpN16Enasarco = MyBase.Columns("ImpN16Enasarco")
            Me.dcImpN19c2 = MyBase.Columns("ImpN19c2")
            Me.dcImpN16c1 = MyBase.Columns("ImpN16c1")
            Me.dcImpN17MutuiAgr = MyBase.Columns("ImpN17MutuiAgr")
            Me.dcImpN17MutuiImm = MyBase.Columns("ImpN17MutuiImm")
            Me.dcImpN17MutuiMan = MyBase.Columns("ImpN17MutuiMan")
            Me.dcImpN17ErogCalamStr = MyBase.Columns("ImpN17ErogCalamStr")
            Me.dcImpN17Spese = MyBase.Columns("ImpN17Spese")
            Me.dcImpN17ErogStudio = MyBase.Columns("ImpN17ErogStudio")
            Me.dcImpN17ErogSpett = MyBase.Columns("ImpN17ErogSpett")
            Me.dcImpN17ErogMusic = MyBase.Columns("ImpN17ErogMusic")
            Me.dcImpN17ErogSocc = MyBase.Columns("ImpN17ErogSocc")
            Me.dcImpN17ErogVenezia = MyBase.Columns("ImpN17ErogVenezia")
            Me.dcImpN17AltriOneri = MyBase.Columns("ImpN17AltriOneri")
            Me.dcImpN17c10 = MyBase.Columns("ImpN17c10")
            Me.dcImpN17c11Tipo1 = MyBase.Columns("ImpN17c11Tipo1")
            Me.dcImpN17c11Tipo2 = MyBase.Columns("ImpN17c11Tipo2")
            Me.dcImpN17c11Tipo3 = MyBase.Columns("ImpN17c11Tipo3")
            Me.dcImpN17c12Tipo1 = MyBase.Columns("ImpN17c12Tipo1")
            Me.dcImpN17c12Tipo2 = MyBase.Columns("ImpN17c12Tipo2")
            Me.dcImpN17c12Tipo3 = MyBase.Columns("ImpN17c12Tipo3")
            Me.dcImpN17c13Tipo1 = MyBase.Columns("ImpN17c13Tipo1")
            Me.dcImpN17c13Tipo2 = MyBase.Columns("ImpN17c13Tipo2")
            Me.dcImpN17c13Tipo3 = MyBase.Columns("ImpN17c13Tipo3")
            Me.dcImpN17c14Tipo1 = MyBase.Columns("ImpN17c14Tipo1")
            Me.dcImpN17c14Tipo2 = MyBase.Columns("ImpN17c14Tipo2")
            Me.dcImpN17c14Tipo3 = MyBase.Columns("ImpN17c14Tipo3")
            Me.dcImpN17c16Tipo1 = MyBase.Columns("ImpN17c16Tipo1")
            Me.dcImpN17c16Tipo2 = MyBase.Columns("ImpN17c16Tipo2")
            Me.dcImpN17c16Tipo3 = MyBase.Columns("ImpN17c16Tipo3")
            Me.dcImpN17c17Tipo1 = MyBase.Columns("ImpN17c17Tipo1")
            Me.dcImpN17c17Tipo2 = MyBase.Columns("ImpN17c17Tipo2")
            Me.dcImpN17c17Tipo3 = MyBase.Columns("ImpN17c17Tipo3")
            Me.dcImpN17c24Tipo1 = MyBase.Columns("ImpN17c24Tipo1")
            Me.dcImpN17c24Tipo2 = MyBase.Columns("ImpN17c24Tipo2")
            Me.dcImpN17c24Tipo3 = MyBase.Columns("ImpN17c24Tipo3")
            Me.dcImpN20c2 = MyBase.Columns("ImpN20c2")
            Me.dcImpN17c2 = MyBase.Columns("ImpN17c2")
            Me.dcImpN17c3 = MyBase.Columns("ImpN17c3")
            Me.dcImpN17c25 = MyBase.Columns("ImpN17c25")
            Me.dcImpN17c26 = MyBase.Columns("ImpN17c26")
            Me.dcImpN17c22 = MyBase.Columns("ImpN17c22")
            Me.dcImpN17c23 = MyBase.Columns("ImpN17c23")
            Me.dcImpN17c4 = MyBase.Columns("ImpN17c4")
            Me.dcImpN17c5 = MyBase.Columns("ImpN17c5")
            Me.dcImpN17c6 = MyBase.Columns("ImpN17c6")
            Me.dcImpN17c7 = MyBase.Columns("ImpN17c7")
            Me.dcImpN17c8 = MyBase.Columns("ImpN17c8")
            Me.dcImpN17Verde = MyBase.Columns("ImpN17Verde")
            Me.dcImpN17VerdeCond = MyBase.Columns("ImpN17VerdeCond")
            Me.dcImpN17c15Tipo1 = MyBase.Columns("ImpN17c15Tipo1")
            Me.dcImpN17c15Tipo2 = MyBase.Columns("ImpN17c15Tipo2")
            Me.dcImpN17c15Tipo3 = MyBase.Columns("ImpN17c15Tipo3")
            Me.dcImpN17c18Tipo1 = MyBase.Columns("ImpN17c18Tipo1")
            Me.dcImpN17c18Tipo2 = MyBase.Columns("ImpN17c18Tipo2")
            Me.dcImpN17c18Tipo3 = MyBase.Columns("ImpN17c18Tipo3")
            Me.dcImpN17c19Tipo1 = MyBase.Columns("ImpN17c19Tipo1")
            Me.dcImpN17c19Tipo2 = MyBase.Columns("ImpN17c19Tipo2")
            Me.dcImpN17c19Tipo3 = MyBase.Columns("ImpN17c19Tipo3")
            Me.dcImpN17c29 = MyBase.Columns("ImpN17c29")
            Me.dcImpN17c30 = MyBase.Columns("ImpN17c30")
            Me.dcImpN17c31 = MyBase.Columns("ImpN17c31")
            Me.dcImpN17c32 = MyBase.Columns("ImpN17c32")
            Me.dcImpN17c33 = MyBase.Columns("ImpN17c33")
            Me.dcImpN17c34 = MyBase.Columns("ImpN17c34")
            Me.dcImpN17c35 = MyBase.Columns("ImpN17c35")
            Me.dcImpN17c36 = MyBase.Columns("ImpN17c36")
            Me.dcImpN17c20 = MyBase.Columns("ImpN17c20")
            Me.dcImpN17c21 = MyBase.Columns("ImpN17c21")
            Me.dcImpN17ErogONLUS = MyBase.Columns("ImpN17ErogONLUS")
            Me.dcImpN17ErogOV = MyBase.Columns("ImpN17ErogOV")
            Me.dcImpN17ErogCalam = MyBase.Columns("ImpN17ErogCalam")
            Me.dcImpN17c28 = MyBase.Columns("ImpN17c28")
            Me.dcQuotaN16Somme = MyBase.Columns("QuotaN16Somme")
            Me.dcQuotaN16Contr = MyBase.Columns("QuotaN16Contr")
            Me.dcQuotaN16Inden = MyBase.Columns("QuotaN16Inden")
            Me.dcQuotaN16Enasarco = MyBase.Columns("QuotaN16Enasarco")
            Me.dcQuotaN19c2 = MyBase.Columns("QuotaN19c2")
            Me.dcQuotaN16c1 = MyBase.Columns("QuotaN16c1")
            Me.dcQuotaN17MutuiAgr = MyBase.Columns("QuotaN17MutuiAgr")
            Me.dcQuotaN17MutuiImm = MyBase.Columns("QuotaN17MutuiImm")
            Me.dcQuotaN17MutuiMan = MyBase.Columns("QuotaN17MutuiMan")
            Me.dcQuotaN17ErogCalamStr = MyBase.Columns("QuotaN17ErogCalamStr")
            Me.dcQuotaN17Spese = MyBase.Columns("QuotaN17Spese")
            Me.dcQuotaN17ErogStudio = MyBase.Columns("QuotaN17ErogStudio")
            Me.dcQuotaN17ErogSpett = MyBase.Columns("QuotaN17ErogSpett")
            Me.dcQuotaN17ErogMusic = MyBase.Columns("QuotaN17ErogMusic")
            Me.dcQuotaN17ErogSocc = MyBase.Columns("QuotaN17ErogSocc")
            Me.dcQuotaN17ErogVenezia = MyBase.Columns("QuotaN17ErogVenezia")
            Me.dcQuotaN17AltriOneri = MyBase.Columns("QuotaN17AltriOneri")
            Me.dcQuotaN17c10 = MyBase.Columns("QuotaN17c10")
            Me.dcQuotaN17c11Tipo1 = MyBase.Columns("QuotaN17c11Tipo1")
            Me.dcQuotaN17c11Tipo2 = MyBase.Columns("QuotaN17c11Tipo2")
            Me.dcQuotaN17c11Tipo3 = MyBase.Columns("QuotaN17c11Tipo3")
            Me.dcQuotaN17c12Tipo1 = MyBase.Columns("QuotaN17c12Tipo1")
            Me.dcQuotaN17c12Tipo2 = MyBase.Columns("QuotaN17c12Tipo2")
            Me.dcQuotaN17c12Tipo3 = MyBase.Columns("QuotaN17c12Tipo3")
            Me.dcQuotaN17c13Tipo1 = MyBase.Columns("QuotaN17c13Tipo1")
            Me.dcQuotaN17c13Tipo2 = MyBase.Columns("QuotaN17c13Tipo2")
            Me.dcQuotaN17c13Tipo3 = MyBase.Columns("QuotaN17c13Tipo3")
            Me.dcQuotaN17c14Tipo1 = MyBase.Columns("QuotaN17c14Tipo1")
            Me.dcQuotaN17c14Tipo2 = MyBase.Columns("QuotaN17c14Tipo2")
            Me.dcQuotaN17c14Tipo3 = MyBase.Columns("QuotaN17c14Tipo3")
            Me.dcQuotaN17c16Tipo1 = MyBase.Columns("QuotaN17c16Tipo1")
            Me.dcQuotaN17c16Tipo2 = MyBase.Columns("QuotaN17c16Tipo2")
            Me.dcQuotaN17c16Tipo3 = MyBase.Columns("QuotaN17c16Tipo3")
            Me.dcQuotaN17c17Tipo1 = MyBase.Columns("QuotaN17c17Tipo1")
            Me.dcQuotaN17c17Tipo2 = MyBase.Columns("QuotaN17c17Tipo2")
            Me.dcQuotaN17c17Tipo3 = MyBase.Columns("QuotaN17c17Tipo3")
            Me.dcQuotaN17c24Tipo1 = MyBase.Columns("QuotaN17c24Tipo1")
            Me.dcQuotaN17c24Tipo2 = MyBase.Columns("QuotaN17c24Tipo2")
            Me.dcQuotaN17c24Tipo3 = MyBase.Columns("QuotaN17c24Tipo3")
            Me.dcQuotaN20c2 = MyBase.Columns("QuotaN20c2")
            Me.dcQuotaN17c2 = MyBase.Columns("QuotaN17c2")
            Me.dcQuotaN17c3 = MyBase.Columns("QuotaN17c3")
            Me.dcQuotaN17c25 = MyBase.Columns("QuotaN17c25")
            Me.dcQuotaN17c26 = MyBase.Columns("QuotaN17c26")
            Me.dcQuotaN17c22 = MyBase.Columns("QuotaN17c22")
            Me.dcQuotaN17c23 = MyBase.Columns("QuotaN17c23")
            Me.dcQuotaN17c4 = MyBase.Columns("QuotaN17c4")
            Me.dcQuotaN17c5 = MyBase.Columns("QuotaN17c5")
            Me.dcQuotaN17c6 = MyBase.Columns("QuotaN17c6")
            Me.dcQuotaN17c7 = MyBase.Columns("QuotaN17c7")
            Me.dcQuotaN17c8 = MyBase.Columns("QuotaN17c8")
            Me.dcQuotaN17Verde = MyBase.Columns("QuotaN17Verde")
            Me.dcQuotaN17VerdeCond = MyBase.Columns("QuotaN17VerdeCond")
            Me.dcQuotaN17c15Tipo1 = MyBase.Columns("QuotaN17c15Tipo1")
            Me.dcQuotaN17c15Tipo2 = MyBase.Columns("QuotaN17c15Tipo2")
            Me.dcQuotaN17c15Tipo3 = MyBase.Columns("QuotaN17c15Tipo3")
            Me.dcQuotaN17c18Tipo1 = MyBase.Columns("QuotaN17c18Tipo1")
            Me.dcQuotaN17c18Tipo2 = MyBase.Columns("QuotaN17c18Tipo2")
            Me.dcQuotaN17c18Tipo3 = MyBase.Columns("QuotaN17c18Tipo3")
            Me.dcQuotaN17c19Tipo1 = MyBase.Columns("QuotaN17c19Tipo1")
            Me.dcQuotaN17c19Tipo2 = MyBase.Columns("QuotaN17c19Tipo2")
            Me.dcQuotaN17c19Tipo3 = MyBase.Columns("QuotaN17c19Tipo3")
            Me.dcQuotaN17c29 = MyBase.Columns("QuotaN17c29")
            Me.dcQuotaN17c30 = MyBase.Columns("QuotaN17c30")
            Me.dcQuotaN17c31 = MyBase.Columns("QuotaN17c31")
            Me.dcQuotaN17c32 = MyBase.Columns("QuotaN17c32")
            Me.dcQuotaN17c33 = MyBase.Columns("QuotaN17c33")
            Me.dcQuotaN17c34 = MyBase.Columns("QuotaN17c34")
            Me.dcQuotaN17c35 = MyBase.Columns("QuotaN17c35")
            Me.dcQuotaN17c36 = MyBase.Columns("QuotaN17c36")
            Me.dcQuotaN17c20 = MyBase.Columns("QuotaN17c20")
            Me.dcQuotaN17c21 = MyBase.Columns("QuotaN17c21")
            Me.dcQuotaN17ErogONLUS = MyBase.Columns("QuotaN17ErogONLUS")
            Me.dcQuotaN17ErogOV = MyBase.Columns("QuotaN17ErogOV")
            Me.dcQuotaN17ErogCalam = MyBase.Columns("QuotaN17ErogCalam")
            Me.dcQuotaN17c28 = MyBase.Columns("QuotaN17c28")
            Me.dcTelefono = MyBase.Columns("Telefono")
            Me.dcImpN17MutuiAgrNew = MyBase.Columns("ImpN17MutuiAgrNew")
            Me.dcQuotaN17MutuiAgrNew = MyBase.Columns("QuotaN17MutuiAgrNew")
            Me.dcImpN17c38 = MyBase.Columns("ImpN17c38")
            Me.dcQuotaN17c38 = MyBase.Columns("QuotaN17c38")
            Me.dcImpN17c37 = MyBase.Columns("ImpN17c37")
            Me.dcQuotaN17c37 = MyBase.Columns("QuotaN17c37")
            Me.dcNaturaCessione_001 = MyBase.Columns("NaturaCessione_001")
            Me.dcNaturaCessione_002 = MyBase.Columns("NaturaCessione_002")
            Me.dcNaturaCessione_003 = MyBase.Columns("NaturaCessione_003")
            Me.dcNaturaCessione_004 = MyBase.Columns("NaturaCessione_004")
            Me.dcNaturaCessione_005 = MyBase.Columns("NaturaCessione_005")
            Me.dcNaturaCessione_006 = MyBase.Columns("NaturaCessione_006")
            Me.dcNaturaCessione_007 = MyBase.Columns("NaturaCessione_007")
            Me.dcNaturaCessione_008 = MyBase.Columns("NaturaCessione_008")
            Me.dcNaturaCessione_009 = MyBase.Columns("NaturaCessione_009")
            Me.dcNaturaCessione_010 = MyBase.Columns("NaturaCessione_010")
            Me.dcNaturaCessione_011 = MyBase.Columns("NaturaCessione_011")
            Me.dcNaturaCessione_012 = MyBase.Columns("NaturaCessione_012")
            Me.dcNaturaCessione_013 = MyBase.Columns("NaturaCessione_013")
            Me.dcNaturaCessione_014 = MyBase.Columns("NaturaCessione_014")
            Me.dcNaturaCessione_015 = MyBase.Columns("NaturaCessione_015")
            Me.dcNaturaCessione_016 = MyBase.Columns("NaturaCessione_016")
            Me.dcNaturaCessione_017 = MyBase.Columns("NaturaCessione_017")
            Me.dcNaturaCessione_018 = MyBase.Columns("NaturaCessione_018")
            Me.dcNaturaCessione_019 = MyBase.Columns("NaturaCessione_019")
            Me.dcImpN17c40 = MyBase.Columns("ImpN17c40")
            Me.dcQuotaN17c40 = MyBase.Columns("QuotaN17c40")
            Me.dcImpN17c41 = MyBase.Columns("ImpN17c41")
            Me.dcQuotaN17c41 = MyBase.Columns("QuotaN17c41")
            Me.dcImpN17c42 = MyBase.Columns("ImpN17c42")
            Me.dcQuotaN17c42 = MyBase.Columns("QuotaN17c42")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_185
    Inherits DataSetBase

    Partial Public Class _750_185Row
        Inherits DataRowBase

        Private dt750_185 As _750_185DataTable

        Public Property CodCred_004 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_004Column), Me.dt750_185.CodCred_004Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_004Column), value, Me.dt750_185.CodCred_004Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_004 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_004Column), Me.dt750_185.AnnoRif_004Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_004Column), value, Me.dt750_185.AnnoRif_004Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_004 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_004Column), Me.dt750_185.ImpDistr_004Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_004Column), value, Me.dt750_185.ImpDistr_004Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_004(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_004Column), Me.dt750_185.ImpDistr_004Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_004 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_004Column), Me.dt750_185.Quota_004Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_004Column), value, Me.dt750_185.Quota_004Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_004(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_004Column), Me.dt750_185.Quota_004Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_005 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_005Column), Me.dt750_185.CodCred_005Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_005Column), value, Me.dt750_185.CodCred_005Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_005 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_005Column), Me.dt750_185.AnnoRif_005Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_005Column), value, Me.dt750_185.AnnoRif_005Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_005 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_005Column), Me.dt750_185.ImpDistr_005Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_005Column), value, Me.dt750_185.ImpDistr_005Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_005(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_005Column), Me.dt750_185.ImpDistr_005Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_005 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_005Column), Me.dt750_185.Quota_005Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_005Column), value, Me.dt750_185.Quota_005Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_005(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_005Column), Me.dt750_185.Quota_005Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_006 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_006Column), Me.dt750_185.CodCred_006Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_006Column), value, Me.dt750_185.CodCred_006Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_006 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_006Column), Me.dt750_185.AnnoRif_006Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_006Column), value, Me.dt750_185.AnnoRif_006Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_006 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_006Column), Me.dt750_185.ImpDistr_006Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_006Column), value, Me.dt750_185.ImpDistr_006Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_006(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_006Column), Me.dt750_185.ImpDistr_006Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_006 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_006Column), Me.dt750_185.Quota_006Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_006Column), value, Me.dt750_185.Quota_006Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_006(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_006Column), Me.dt750_185.Quota_006Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_007 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_007Column), Me.dt750_185.CodCred_007Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_007Column), value, Me.dt750_185.CodCred_007Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_007 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_007Column), Me.dt750_185.AnnoRif_007Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_007Column), value, Me.dt750_185.AnnoRif_007Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_007 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_007Column), Me.dt750_185.ImpDistr_007Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_007Column), value, Me.dt750_185.ImpDistr_007Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_007(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_007Column), Me.dt750_185.ImpDistr_007Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_007 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_007Column), Me.dt750_185.Quota_007Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_007Column), value, Me.dt750_185.Quota_007Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_007(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_007Column), Me.dt750_185.Quota_007Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_008 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_008Column), Me.dt750_185.CodCred_008Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_008Column), value, Me.dt750_185.CodCred_008Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_008 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_008Column), Me.dt750_185.AnnoRif_008Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_008Column), value, Me.dt750_185.AnnoRif_008Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_008 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_008Column), Me.dt750_185.ImpDistr_008Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_008Column), value, Me.dt750_185.ImpDistr_008Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_008(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_008Column), Me.dt750_185.ImpDistr_008Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_008 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_008Column), Me.dt750_185.Quota_008Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_008Column), value, Me.dt750_185.Quota_008Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_008(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_008Column), Me.dt750_185.Quota_008Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_009 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_009Column), Me.dt750_185.CodCred_009Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_009Column), value, Me.dt750_185.CodCred_009Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_009 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_009Column), Me.dt750_185.AnnoRif_009Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_009Column), value, Me.dt750_185.AnnoRif_009Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_009 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_009Column), Me.dt750_185.ImpDistr_009Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_009Column), value, Me.dt750_185.ImpDistr_009Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_009(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_009Column), Me.dt750_185.ImpDistr_009Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_009 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_009Column), Me.dt750_185.Quota_009Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_009Column), value, Me.dt750_185.Quota_009Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_009(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_009Column), Me.dt750_185.Quota_009Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_010 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.CodCred_010Column), Me.dt750_185.CodCred_010Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.CodCred_010Column), value, Me.dt750_185.CodCred_010Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_010 As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_185.AnnoRif_010Column), Me.dt750_185.AnnoRif_010Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_185.AnnoRif_010Column), value, Me.dt750_185.AnnoRif_010Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_010 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_010Column), Me.dt750_185.ImpDistr_010Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.ImpDistr_010Column), value, Me.dt750_185.ImpDistr_010Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_010(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.ImpDistr_010Column), Me.dt750_185.ImpDistr_010Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_010 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_010Column), Me.dt750_185.Quota_010Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dt750_185.Quota_010Column), value, Me.dt750_185.Quota_010Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_010(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_185.Quota_010Column), Me.dt750_185.Quota_010Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_185
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_185Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CodCred_011() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_011Column), Me.dt750_185.CodCred_011Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_011Column), value, Me.dt750_185.CodCred_011Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_011() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_011Column), Me.dt750_185.AnnoRif_011Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_011Column), value, Me.dt750_185.AnnoRif_011Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_011() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_011Column), Me.dt750_185.ImpDistr_011Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_011Column), value, Me.dt750_185.ImpDistr_011Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_011(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_011Column), Me.dt750_185.ImpDistr_011Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_011() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_011Column), Me.dt750_185.Quota_011Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_011Column), value, Me.dt750_185.Quota_011Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_011(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_011Column), Me.dt750_185.Quota_011Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_012() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_012Column), Me.dt750_185.CodCred_012Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_012Column), value, Me.dt750_185.CodCred_012Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_012() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_012Column), Me.dt750_185.AnnoRif_012Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_012Column), value, Me.dt750_185.AnnoRif_012Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_012() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_012Column), Me.dt750_185.ImpDistr_012Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_012Column), value, Me.dt750_185.ImpDistr_012Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_012(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_012Column), Me.dt750_185.ImpDistr_012Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_012() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_012Column), Me.dt750_185.Quota_012Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_012Column), value, Me.dt750_185.Quota_012Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_012(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_012Column), Me.dt750_185.Quota_012Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_013() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_013Column), Me.dt750_185.CodCred_013Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_013Column), value, Me.dt750_185.CodCred_013Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_013() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_013Column), Me.dt750_185.AnnoRif_013Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_013Column), value, Me.dt750_185.AnnoRif_013Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_013() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_013Column), Me.dt750_185.ImpDistr_013Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_013Column), value, Me.dt750_185.ImpDistr_013Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_013(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_013Column), Me.dt750_185.ImpDistr_013Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_013() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_013Column), Me.dt750_185.Quota_013Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_013Column), value, Me.dt750_185.Quota_013Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_013(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_013Column), Me.dt750_185.Quota_013Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_014() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_014Column), Me.dt750_185.CodCred_014Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_014Column), value, Me.dt750_185.CodCred_014Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_014() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_014Column), Me.dt750_185.AnnoRif_014Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_014Column), value, Me.dt750_185.AnnoRif_014Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_014() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_014Column), Me.dt750_185.ImpDistr_014Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_014Column), value, Me.dt750_185.ImpDistr_014Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_014(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_014Column), Me.dt750_185.ImpDistr_014Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_014() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_014Column), Me.dt750_185.Quota_014Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_014Column), value, Me.dt750_185.Quota_014Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_014(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_014Column), Me.dt750_185.Quota_014Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_015() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_015Column), Me.dt750_185.CodCred_015Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_015Column), value, Me.dt750_185.CodCred_015Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_015() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_015Column), Me.dt750_185.AnnoRif_015Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_015Column), value, Me.dt750_185.AnnoRif_015Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_015() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_015Column), Me.dt750_185.ImpDistr_015Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_015Column), value, Me.dt750_185.ImpDistr_015Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_015(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_015Column), Me.dt750_185.ImpDistr_015Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_015() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_015Column), Me.dt750_185.Quota_015Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_015Column), value, Me.dt750_185.Quota_015Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_015(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_015Column), Me.dt750_185.Quota_015Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_016() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_016Column), Me.dt750_185.CodCred_016Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_016Column), value, Me.dt750_185.CodCred_016Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_016() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_016Column), Me.dt750_185.AnnoRif_016Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_016Column), value, Me.dt750_185.AnnoRif_016Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_016() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_016Column), Me.dt750_185.ImpDistr_016Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_016Column), value, Me.dt750_185.ImpDistr_016Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_016(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_016Column), Me.dt750_185.ImpDistr_016Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_016() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_016Column), Me.dt750_185.Quota_016Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_016Column), value, Me.dt750_185.Quota_016Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_016(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_016Column), Me.dt750_185.Quota_016Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_017() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.CodCred_017Column), Me.dt750_185.CodCred_017Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.CodCred_017Column), value, Me.dt750_185.CodCred_017Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_017() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_185.AnnoRif_017Column), Me.dt750_185.AnnoRif_017Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.AnnoRif_017Column), value, Me.dt750_185.AnnoRif_017Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_017() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_017Column), Me.dt750_185.ImpDistr_017Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.ImpDistr_017Column), value, Me.dt750_185.ImpDistr_017Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_017(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.ImpDistr_017Column), Me.dt750_185.ImpDistr_017Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_017() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_017Column), Me.dt750_185.Quota_017Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_185.Quota_017Column), value, Me.dt750_185.Quota_017Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_017(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.Quota_017Column), Me.dt750_185.Quota_017Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_185
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_185Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property CodCred_018 As String
            Get
                Return GetFieldString(Me(Me.dt750_185.CodCred_018Column), Me.dt750_185.CodCred_018Column.ColumnName)
            End Get
            Set(Value As String)
                SetField(Me(Me.dt750_185.CodCred_018Column), Value, Me.dt750_185.CodCred_018Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_018 As String
            Get
                Return GetFieldString(Me(Me.dt750_185.AnnoRif_018Column), Me.dt750_185.AnnoRif_018Column.ColumnName)
            End Get
            Set(Value As String)
                SetField(Me(Me.dt750_185.AnnoRif_018Column), Value, Me.dt750_185.AnnoRif_018Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_018 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpDistr_018Column), Me.dt750_185.ImpDistr_018Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpDistr_018Column), Value, Me.dt750_185.ImpDistr_018Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_018(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpDistr_018Column), Me.dt750_185.ImpDistr_018Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_018 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.Quota_018Column), Me.dt750_185.Quota_018Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.Quota_018Column), Value, Me.dt750_185.Quota_018Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_018(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.Quota_018Column), Me.dt750_185.Quota_018Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodCred_019 As String
            Get
                Return GetFieldString(Me(Me.dt750_185.CodCred_019Column), Me.dt750_185.CodCred_019Column.ColumnName)
            End Get
            Set(Value As String)
                SetField(Me(Me.dt750_185.CodCred_019Column), Value, Me.dt750_185.CodCred_019Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRif_019 As String
            Get
                Return GetFieldString(Me(Me.dt750_185.AnnoRif_019Column), Me.dt750_185.AnnoRif_019Column.ColumnName)
            End Get
            Set(Value As String)
                SetField(Me(Me.dt750_185.AnnoRif_019Column), Value, Me.dt750_185.AnnoRif_019Column.ColumnName)
            End Set
        End Property

        Public Property ImpDistr_019 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpDistr_019Column), Me.dt750_185.ImpDistr_019Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpDistr_019Column), Value, Me.dt750_185.ImpDistr_019Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpDistr_019(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpDistr_019Column), Me.dt750_185.ImpDistr_019Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Quota_019 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.Quota_019Column), Me.dt750_185.Quota_019Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.Quota_019Column), Value, Me.dt750_185.Quota_019Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Quota_019(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.Quota_019Column), Me.dt750_185.Quota_019Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16Somme As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16SommeColumn), Me.dt750_185.ImpN16SommeColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16SommeColumn), Value, Me.dt750_185.ImpN16SommeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16Somme(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16SommeColumn), Me.dt750_185.ImpN16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16Contr As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16ContrColumn), Me.dt750_185.ImpN16ContrColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16ContrColumn), Value, Me.dt750_185.ImpN16ContrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16Contr(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16ContrColumn), Me.dt750_185.ImpN16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16Inden As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16IndenColumn), Me.dt750_185.ImpN16IndenColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16IndenColumn), Value, Me.dt750_185.ImpN16IndenColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16Inden(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16IndenColumn), Me.dt750_185.ImpN16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16Enasarco As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16EnasarcoColumn), Me.dt750_185.ImpN16EnasarcoColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16EnasarcoColumn), Value, Me.dt750_185.ImpN16EnasarcoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16Enasarco(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16EnasarcoColumn), Me.dt750_185.ImpN16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN19c2 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN19c2Column), Me.dt750_185.ImpN19c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN19c2Column), Value, Me.dt750_185.ImpN19c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN19c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN19c2Column), Me.dt750_185.ImpN19c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN16c1 As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16c1Column), Me.dt750_185.ImpN16c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN16c1Column), Value, Me.dt750_185.ImpN16c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN16c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN16c1Column), Me.dt750_185.ImpN16c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17MutuiAgr As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiAgrColumn), Me.dt750_185.ImpN17MutuiAgrColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17MutuiAgrColumn), Value, Me.dt750_185.ImpN17MutuiAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17MutuiAgr(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiAgrColumn), Me.dt750_185.ImpN17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17MutuiImm As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiImmColumn), Me.dt750_185.ImpN17MutuiImmColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17MutuiImmColumn), Value, Me.dt750_185.ImpN17MutuiImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17MutuiImm(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiImmColumn), Me.dt750_185.ImpN17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17MutuiMan As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiManColumn), Me.dt750_185.ImpN17MutuiManColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17MutuiManColumn), Value, Me.dt750_185.ImpN17MutuiManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17MutuiMan(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17MutuiManColumn), Me.dt750_185.ImpN17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogCalamStr As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogCalamStrColumn), Me.dt750_185.ImpN17ErogCalamStrColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogCalamStrColumn), Value, Me.dt750_185.ImpN17ErogCalamStrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogCalamStr(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogCalamStrColumn), Me.dt750_185.ImpN17ErogCalamStrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17Spese As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17SpeseColumn), Me.dt750_185.ImpN17SpeseColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17SpeseColumn), Value, Me.dt750_185.ImpN17SpeseColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17Spese(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17SpeseColumn), Me.dt750_185.ImpN17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogStudio As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogStudioColumn), Me.dt750_185.ImpN17ErogStudioColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogStudioColumn), Value, Me.dt750_185.ImpN17ErogStudioColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogStudio(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogStudioColumn), Me.dt750_185.ImpN17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogSpett As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogSpettColumn), Me.dt750_185.ImpN17ErogSpettColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogSpettColumn), Value, Me.dt750_185.ImpN17ErogSpettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogSpett(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogSpettColumn), Me.dt750_185.ImpN17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogMusic As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogMusicColumn), Me.dt750_185.ImpN17ErogMusicColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogMusicColumn), Value, Me.dt750_185.ImpN17ErogMusicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogMusic(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogMusicColumn), Me.dt750_185.ImpN17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogSocc As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogSoccColumn), Me.dt750_185.ImpN17ErogSoccColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogSoccColumn), Value, Me.dt750_185.ImpN17ErogSoccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17ErogSocc(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogSoccColumn), Me.dt750_185.ImpN17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17ErogVenezia As Long
            Get
                Return GetFieldlong(Me(Me.dt750_185.ImpN17ErogVeneziaColumn), Me.dt750_185.ImpN17ErogVeneziaColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                SetField(Me(Me.dt750_185.ImpN17ErogVeneziaColumn), Value, Me.dt750_185.ImpN17ErogVeneziaColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_185Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property ImpN17ErogVenezia(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17ErogVeneziaColumn), Me.dt750_185.ImpN17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17AltriOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17AltriOneriColumn), Me.dt750_185.ImpN17AltriOneriColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17AltriOneriColumn), value, Me.dt750_185.ImpN17AltriOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17AltriOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17AltriOneriColumn), Me.dt750_185.ImpN17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c10() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c10Column), Me.dt750_185.ImpN17c10Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c10Column), value, Me.dt750_185.ImpN17c10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c10(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c10Column), Me.dt750_185.ImpN17c10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c11Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo1Column), Me.dt750_185.ImpN17c11Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c11Tipo1Column), value, Me.dt750_185.ImpN17c11Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c11Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo1Column), Me.dt750_185.ImpN17c11Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c11Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo2Column), Me.dt750_185.ImpN17c11Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c11Tipo2Column), value, Me.dt750_185.ImpN17c11Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c11Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo2Column), Me.dt750_185.ImpN17c11Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c11Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo3Column), Me.dt750_185.ImpN17c11Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c11Tipo3Column), value, Me.dt750_185.ImpN17c11Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c11Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c11Tipo3Column), Me.dt750_185.ImpN17c11Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c12Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo1Column), Me.dt750_185.ImpN17c12Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c12Tipo1Column), value, Me.dt750_185.ImpN17c12Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c12Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo1Column), Me.dt750_185.ImpN17c12Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c12Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo2Column), Me.dt750_185.ImpN17c12Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c12Tipo2Column), value, Me.dt750_185.ImpN17c12Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c12Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo2Column), Me.dt750_185.ImpN17c12Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c12Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo3Column), Me.dt750_185.ImpN17c12Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c12Tipo3Column), value, Me.dt750_185.ImpN17c12Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c12Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c12Tipo3Column), Me.dt750_185.ImpN17c12Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c13Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo1Column), Me.dt750_185.ImpN17c13Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c13Tipo1Column), value, Me.dt750_185.ImpN17c13Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c13Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo1Column), Me.dt750_185.ImpN17c13Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c13Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo2Column), Me.dt750_185.ImpN17c13Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c13Tipo2Column), value, Me.dt750_185.ImpN17c13Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c13Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo2Column), Me.dt750_185.ImpN17c13Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c13Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo3Column), Me.dt750_185.ImpN17c13Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c13Tipo3Column), value, Me.dt750_185.ImpN17c13Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c13Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c13Tipo3Column), Me.dt750_185.ImpN17c13Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c14Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo1Column), Me.dt750_185.ImpN17c14Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c14Tipo1Column), value, Me.dt750_185.ImpN17c14Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c14Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo1Column), Me.dt750_185.ImpN17c14Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c14Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo2Column), Me.dt750_185.ImpN17c14Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c14Tipo2Column), value, Me.dt750_185.ImpN17c14Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c14Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo2Column), Me.dt750_185.ImpN17c14Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c14Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo3Column), Me.dt750_185.ImpN17c14Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c14Tipo3Column), value, Me.dt750_185.ImpN17c14Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c14Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c14Tipo3Column), Me.dt750_185.ImpN17c14Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c16Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo1Column), Me.dt750_185.ImpN17c16Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c16Tipo1Column), value, Me.dt750_185.ImpN17c16Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c16Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo1Column), Me.dt750_185.ImpN17c16Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c16Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo2Column), Me.dt750_185.ImpN17c16Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c16Tipo2Column), value, Me.dt750_185.ImpN17c16Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c16Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo2Column), Me.dt750_185.ImpN17c16Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c16Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo3Column), Me.dt750_185.ImpN17c16Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c16Tipo3Column), value, Me.dt750_185.ImpN17c16Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c16Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c16Tipo3Column), Me.dt750_185.ImpN17c16Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c17Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo1Column), Me.dt750_185.ImpN17c17Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c17Tipo1Column), value, Me.dt750_185.ImpN17c17Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c17Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo1Column), Me.dt750_185.ImpN17c17Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c17Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo2Column), Me.dt750_185.ImpN17c17Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c17Tipo2Column), value, Me.dt750_185.ImpN17c17Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c17Tipo2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo2Column), Me.dt750_185.ImpN17c17Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c17Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo3Column), Me.dt750_185.ImpN17c17Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c17Tipo3Column), value, Me.dt750_185.ImpN17c17Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c17Tipo3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c17Tipo3Column), Me.dt750_185.ImpN17c17Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpN17c24Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c24Tipo1Column), Me.dt750_185.ImpN17c24Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dt750_185.ImpN17c24Tipo1Column), value, Me.dt750_185.ImpN17c24Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpN17c24Tipo1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.ImpN17c24Tipo1Column), Me.dt750_185.ImpN17c24Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Class _750_185Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property QuotaN16c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN16c1Column), Me.dt750_185.QuotaN16c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN16c1Column), value, Me.dt750_185.QuotaN16c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN16c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN16c1Column), Me.dt750_185.QuotaN16c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17MutuiAgr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiAgrColumn), Me.dt750_185.QuotaN17MutuiAgrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17MutuiAgrColumn), value, Me.dt750_185.QuotaN17MutuiAgrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17MutuiAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiAgrColumn), Me.dt750_185.QuotaN17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17MutuiImm() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiImmColumn), Me.dt750_185.QuotaN17MutuiImmColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17MutuiImmColumn), value, Me.dt750_185.QuotaN17MutuiImmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17MutuiImm(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiImmColumn), Me.dt750_185.QuotaN17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17MutuiMan() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiManColumn), Me.dt750_185.QuotaN17MutuiManColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17MutuiManColumn), value, Me.dt750_185.QuotaN17MutuiManColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17MutuiMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiManColumn), Me.dt750_185.QuotaN17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogCalamStr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogCalamStrColumn), Me.dt750_185.QuotaN17ErogCalamStrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogCalamStrColumn), value, Me.dt750_185.QuotaN17ErogCalamStrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogCalamStr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogCalamStrColumn), Me.dt750_185.QuotaN17ErogCalamStrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17Spese() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17SpeseColumn), Me.dt750_185.QuotaN17SpeseColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17SpeseColumn), value, Me.dt750_185.QuotaN17SpeseColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17Spese(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17SpeseColumn), Me.dt750_185.QuotaN17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogStudio() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogStudioColumn), Me.dt750_185.QuotaN17ErogStudioColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogStudioColumn), value, Me.dt750_185.QuotaN17ErogStudioColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogStudio(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogStudioColumn), Me.dt750_185.QuotaN17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogSpett() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogSpettColumn), Me.dt750_185.QuotaN17ErogSpettColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogSpettColumn), value, Me.dt750_185.QuotaN17ErogSpettColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogSpett(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogSpettColumn), Me.dt750_185.QuotaN17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogMusic() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogMusicColumn), Me.dt750_185.QuotaN17ErogMusicColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogMusicColumn), value, Me.dt750_185.QuotaN17ErogMusicColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogMusic(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogMusicColumn), Me.dt750_185.QuotaN17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogSocc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogSoccColumn), Me.dt750_185.QuotaN17ErogSoccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogSoccColumn), value, Me.dt750_185.QuotaN17ErogSoccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogSocc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogSoccColumn), Me.dt750_185.QuotaN17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogVenezia() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogVeneziaColumn), Me.dt750_185.QuotaN17ErogVeneziaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogVeneziaColumn), value, Me.dt750_185.QuotaN17ErogVeneziaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogVenezia(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogVeneziaColumn), Me.dt750_185.QuotaN17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17AltriOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17AltriOneriColumn), Me.dt750_185.QuotaN17AltriOneriColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17AltriOneriColumn), value, Me.dt750_185.QuotaN17AltriOneriColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17AltriOneriColumn), Me.dt750_185.QuotaN17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c10() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c10Column), Me.dt750_185.QuotaN17c10Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c10Column), value, Me.dt750_185.QuotaN17c10Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c10(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c10Column), Me.dt750_185.QuotaN17c10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c11Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo1Column), Me.dt750_185.QuotaN17c11Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c11Tipo1Column), value, Me.dt750_185.QuotaN17c11Tipo1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c11Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo1Column), Me.dt750_185.QuotaN17c11Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c11Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo2Column), Me.dt750_185.QuotaN17c11Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c11Tipo2Column), value, Me.dt750_185.QuotaN17c11Tipo2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c11Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo2Column), Me.dt750_185.QuotaN17c11Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c11Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo3Column), Me.dt750_185.QuotaN17c11Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c11Tipo3Column), value, Me.dt750_185.QuotaN17c11Tipo3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c11Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo3Column), Me.dt750_185.QuotaN17c11Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c12Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo1Column), Me.dt750_185.QuotaN17c12Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c12Tipo1Column), value, Me.dt750_185.QuotaN17c12Tipo1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c12Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo1Column), Me.dt750_185.QuotaN17c12Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c12Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo2Column), Me.dt750_185.QuotaN17c12Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c12Tipo2Column), value, Me.dt750_185.QuotaN17c12Tipo2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c12Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo2Column), Me.dt750_185.QuotaN17c12Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c12Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo3Column), Me.dt750_185.QuotaN17c12Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c12Tipo3Column), value, Me.dt750_185.QuotaN17c12Tipo3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c12Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo3Column), Me.dt750_185.QuotaN17c12Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c13Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo1Column), Me.dt750_185.QuotaN17c13Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c13Tipo1Column), value, Me.dt750_185.QuotaN17c13Tipo1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c13Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo1Column), Me.dt750_185.QuotaN17c13Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c13Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo2Column), Me.dt750_185.QuotaN17c13Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c13Tipo2Column), value, Me.dt750_185.QuotaN17c13Tipo2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c13Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo2Column), Me.dt750_185.QuotaN17c13Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_185
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_185Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property QuotaN17c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c5Column), Me.dt750_185.QuotaN17c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c6Column), Me.dt750_185.QuotaN17c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c6Column), value, Me.dt750_185.QuotaN17c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c6Column), Me.dt750_185.QuotaN17c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c7Column), Me.dt750_185.QuotaN17c7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c7Column), value, Me.dt750_185.QuotaN17c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c7Column), Me.dt750_185.QuotaN17c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c8Column), Me.dt750_185.QuotaN17c8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c8Column), value, Me.dt750_185.QuotaN17c8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c8Column), Me.dt750_185.QuotaN17c8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17Verde() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17VerdeColumn), Me.dt750_185.QuotaN17VerdeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17VerdeColumn), value, Me.dt750_185.QuotaN17VerdeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17VerdeColumn), Me.dt750_185.QuotaN17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17VerdeCond() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17VerdeCondColumn), Me.dt750_185.QuotaN17VerdeCondColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17VerdeCondColumn), value, Me.dt750_185.QuotaN17VerdeCondColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17VerdeCondColumn), Me.dt750_185.QuotaN17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c15Tipo1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo1Column), Me.dt750_185.QuotaN17c15Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c15Tipo1Column), value, Me.dt750_185.QuotaN17c15Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c15Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo1Column), Me.dt750_185.QuotaN17c15Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c15Tipo2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo2Column), Me.dt750_185.QuotaN17c15Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c15Tipo2Column), value, Me.dt750_185.QuotaN17c15Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c15Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo2Column), Me.dt750_185.QuotaN17c15Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c15Tipo3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo3Column), Me.dt750_185.QuotaN17c15Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c15Tipo3Column), value, Me.dt750_185.QuotaN17c15Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c15Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c15Tipo3Column), Me.dt750_185.QuotaN17c15Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c18Tipo1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo1Column), Me.dt750_185.QuotaN17c18Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c18Tipo1Column), value, Me.dt750_185.QuotaN17c18Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c18Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo1Column), Me.dt750_185.QuotaN17c18Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c18Tipo2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo2Column), Me.dt750_185.QuotaN17c18Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c18Tipo2Column), value, Me.dt750_185.QuotaN17c18Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c18Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo2Column), Me.dt750_185.QuotaN17c18Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c18Tipo3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo3Column), Me.dt750_185.QuotaN17c18Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c18Tipo3Column), value, Me.dt750_185.QuotaN17c18Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c18Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c18Tipo3Column), Me.dt750_185.QuotaN17c18Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c19Tipo1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo1Column), Me.dt750_185.QuotaN17c19Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c19Tipo1Column), value, Me.dt750_185.QuotaN17c19Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c19Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo1Column), Me.dt750_185.QuotaN17c19Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c19Tipo2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo2Column), Me.dt750_185.QuotaN17c19Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c19Tipo2Column), value, Me.dt750_185.QuotaN17c19Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c19Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo2Column), Me.dt750_185.QuotaN17c19Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c19Tipo3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo3Column), Me.dt750_185.QuotaN17c19Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c19Tipo3Column), value, Me.dt750_185.QuotaN17c19Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c19Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c19Tipo3Column), Me.dt750_185.QuotaN17c19Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c29() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c29Column), Me.dt750_185.QuotaN17c29Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c29Column), value, Me.dt750_185.QuotaN17c29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c29(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c29Column), Me.dt750_185.QuotaN17c29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c30() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c30Column), Me.dt750_185.QuotaN17c30Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c30Column), value, Me.dt750_185.QuotaN17c30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c30(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c30Column), Me.dt750_185.QuotaN17c30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c31() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c31Column), Me.dt750_185.QuotaN17c31Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c31Column), value, Me.dt750_185.QuotaN17c31Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c31(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c31Column), Me.dt750_185.QuotaN17c31Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c32() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c32Column), Me.dt750_185.QuotaN17c32Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c32Column), value, Me.dt750_185.QuotaN17c32Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c32(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c32Column), Me.dt750_185.QuotaN17c32Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c33() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c33Column), Me.dt750_185.QuotaN17c33Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c33Column), value, Me.dt750_185.QuotaN17c33Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c33(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c33Column), Me.dt750_185.QuotaN17c33Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c34() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c34Column), Me.dt750_185.QuotaN17c34Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c34Column), value, Me.dt750_185.QuotaN17c34Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c34(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c34Column), Me.dt750_185.QuotaN17c34Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c35() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c35Column), Me.dt750_185.QuotaN17c35Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_185.QuotaN17c35Column), value, Me.dt750_185.QuotaN17c35Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c35(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_185.QuotaN17c35Column), Me.dt750_185.QuotaN17c35Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
