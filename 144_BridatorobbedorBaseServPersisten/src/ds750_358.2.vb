Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports System.Collections
Imports System.Data
Imports System.Collections.Generic

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_358
    Inherits DataSetBase
    
    Partial Public Class _750_358DataTable
        Inherits DataTableBase
        Implements IEnumerable
        
        ''' <summary>
        ''' Each column property returns the same DataColumn object held in bridator dc field. The typed
        ''' row properties and FindByKey's callers reach the data through these. After Clone, only
        ''' the clone's own fields are valid for the clone.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        ''' <summary>
        ''' First of the five key columns. FindByKey passes them in this order: ChiavePadre,
        ''' ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        
        ''' <summary>
        ''' Second key column in FindByKey, between ChiavePadre and ChiaveMov.
        ''' </summary>
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        ''' <summary>
        ''' Third key column in FindByKey. It is the last of the string parts, before the two
        ''' Integer parts.
        ''' </summary>
        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property
        
        Public ReadOnly Property BarArtColumn() As DataColumn
            Get
                Return Me.dcBarArt
            End Get
        End Property
        
        Public ReadOnly Property G1_CodifColumn() As DataColumn
            Get
                Return Me.dcG1_Codif
            End Get
        End Property
        
        Public ReadOnly Property G1_CausaEsclStudiColumn() As DataColumn
            Get
                Return Me.dcG1_CausaEsclStudi
            End Get
        End Property
        
        Public ReadOnly Property G2_RicArt85_c1Column() As DataColumn
            Get
                Return Me.dcG2_RicArt85_c1
            End Get
        End Property
        
        Public ReadOnly Property G2_RicArt85_AgritColumn() As DataColumn
            Get
                Return Me.dcG2_RicArt85_Agrit
            End Get
        End Property
        
        Public ReadOnly Property G2_RicArt85_EnotuColumn() As DataColumn
            Get
                Return Me.dcG2_RicArt85_Enotu
            End Get
        End Property
        
        Public ReadOnly Property G2_RicaviRinnoColumn() As DataColumn
            Get
                Return Me.dcG2_RicaviRinno
            End Get
        End Property
        
        Public ReadOnly Property G2_RicArt85_c2Column() As DataColumn
            Get
                Return Me.dcG2_RicArt85_c2
            End Get
        End Property
        
        Public ReadOnly Property G3_AltriRicaviColumn() As DataColumn
            Get
                Return Me.dcG3_AltriRicavi
            End Get
        End Property
        
        Public ReadOnly Property G5_AdegParStudiColumn() As DataColumn
            Get
                Return Me.dcG5_AdegParStudi
            End Get
        End Property
        
        Public ReadOnly Property G5_RicNoAnnotatiColumn() As DataColumn
            Get
                Return Me.dcG5_RicNoAnnotati
            End Get
        End Property
        
        Public ReadOnly Property G6_PlusvAut_c1Column() As DataColumn
            Get
                Return Me.dcG6_PlusvAut_c1
            End Get
        End Property
        
        Public ReadOnly Property G6_PlusvAut_c2Column() As DataColumn
            Get
                Return Me.dcG6_PlusvAut_c2
            End Get
        End Property
        
        Public ReadOnly Property G7_ContrAutColumn() As DataColumn
            Get
                Return Me.dcG7_ContrAut
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod01Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod01
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal01Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal01
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod02Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod02
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal02Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal02
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod03Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod03
            End Get
        End Property
        
        Public ReadOnly Property G10_AlloggiSocialiColumn() As DataColumn
            Get
                Return Me.dcG10_AlloggiSociali
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod04Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod04
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal04Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal04
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod06Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod06
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal06Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal06
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod08Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod08
            End Get
        End Property
        
        Public ReadOnly Property G10_UtiliSoggEsteroColumn() As DataColumn
            Get
                Return Me.dcG10_UtiliSoggEstero
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod09Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod09
            End Get
        End Property
        
        Public ReadOnly Property G10_RedditoDaTrustColumn() As DataColumn
            Get
                Return Me.dcG10_RedditoDaTrust
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod10Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod10
            End Get
        End Property
        
        Public ReadOnly Property G10_RecRetiImpreseColumn() As DataColumn
            Get
                Return Me.dcG10_RecRetiImprese
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod11Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod11
            End Get
        End Property
        
        Public ReadOnly Property G10_PlusvResidenzaEsColumn() As DataColumn
            Get
                Return Me.dcG10_PlusvResidenzaEs
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod12Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod12
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal12Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal12
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod13Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod13
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal13Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal13
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod14Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod14
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal14Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal14
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod15Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod15
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal15Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal15
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod16Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod16
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal16Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal16
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod20Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod20
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal20Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal20
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod21Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod21
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal21Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal21
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod22Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod22
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal22Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal22
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod24Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod24
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal24Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal24
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod25Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod25
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal25Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal25
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod26Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod26
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumVal26Column() As DataColumn
            Get
                Return Me.dcG10_VarAumVal26
            End Get
        End Property
        
        Public ReadOnly Property G10_VarAumCod99Column() As DataColumn
            Get
                Return Me.dcG10_VarAumCod99
            End Get
        End Property
        
        Public ReadOnly Property G10_AltriCompPosDivSColumn() As DataColumn
            Get
                Return Me.dcG10_AltriCompPosDivS
            End Get
        End Property
        
        Public ReadOnly Property G10_TotAltriCompPosColumn() As DataColumn
            Get
                Return Me.dcG10_TotAltriCompPos
            End Get
        End Property
        
        Public ReadOnly Property G11_ReddArt32Column() As DataColumn
            Get
                Return Me.dcG11_ReddArt32
            End Get
        End Property
        
        Public ReadOnly Property G12_TotCompPosColumn() As DataColumn
            Get
                Return Me.dcG12_TotCompPos
            End Get
        End Property
        
        Public ReadOnly Property G13_EsistIniziaArt92Column() As DataColumn
            Get
                Return Me.dcG13_EsistIniziaArt92
            End Get
        End Property
        
        Public ReadOnly Property G13_EsistIniziaArt93Column() As DataColumn
            Get
                Return Me.dcG13_EsistIniziaArt93
            End Get
        End Property
        
        Public ReadOnly Property G13_EsistIniziaArt94Column() As DataColumn
            Get
                Return Me.dcG13_EsistIniziaArt94
            End Get
        End Property
        
        Public ReadOnly Property G13_TotEsistInizialiColumn() As DataColumn
            Get
                Return Me.dcG13_TotEsistIniziali
            End Get
        End Property
        
        Public ReadOnly Property G15_CostiMatPrimeColumn() As DataColumn
            Get
                Return Me.dcG15_CostiMatPrime
            End Get
        End Property
        
        Public ReadOnly Property G16_TotSpeseLavDipColumn() As DataColumn
            Get
                Return Me.dcG16_TotSpeseLavDip
            End Get
        End Property
        
        Public ReadOnly Property G17_UtiliAssociatiColumn() As DataColumn
            Get
                Return Me.dcG17_UtiliAssociati
            End Get
        End Property
        
        Public ReadOnly Property G18_QuoteAmmortamentColumn() As DataColumn
            Get
                Return Me.dcG18_QuoteAmmortament
            End Get
        End Property
        
        Public ReadOnly Property G19_BeniNoSupEuro516Column() As DataColumn
            Get
                Return Me.dcG19_BeniNoSupEuro516
            End Get
        End Property
        
        Public ReadOnly Property G20_CanoniLocFinanziColumn() As DataColumn
            Get
                Return Me.dcG20_CanoniLocFinanzi
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod01Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod01
            End Get
        End Property
        
        Public ReadOnly Property G22_DedAttAgritColumn() As DataColumn
            Get
                Return Me.dcG22_DedAttAgrit
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod02Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod02
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal02Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal02
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod03Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod03
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal03Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal03
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod04Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod04
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal04Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal04
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod05Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod05
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal05Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal05
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod06Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod06
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal06Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal06
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod07Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod07
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal07Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal07
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod08Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod08
            End Get
        End Property
        
        Public ReadOnly Property G22_TotSpeRappColumn() As DataColumn
            Get
                Return Me.dcG22_TotSpeRapp
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod09Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod09
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal09Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal09
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod10Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod10
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal10Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal10
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod11Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod11
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal11Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal11
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod12Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod12
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal12Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal12
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod13Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod13
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal13Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal13
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod14Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod14
            End Get
        End Property
        
        Public ReadOnly Property G22_IrapVirtuale10Column() As DataColumn
            Get
                Return Me.dcG22_IrapVirtuale10
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod15Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod15
            End Get
        End Property
        
        Public ReadOnly Property G22_IrapDipendenteColumn() As DataColumn
            Get
                Return Me.dcG22_IrapDipendente
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod16Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod16
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal16Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal16
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod17Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod17
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal17Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal17
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod19Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod19
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal19Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal19
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod20Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod20
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal20Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal20
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod21Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod21
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal21Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal21
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod22Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod22
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal22Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal22
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod23Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod23
            End Get
        End Property
        
        Public ReadOnly Property G22_ImuDedColumn() As DataColumn
            Get
                Return Me.dcG22_ImuDed
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod24Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod24
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal24Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal24
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod25Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod25
            End Get
        End Property
        
        Public ReadOnly Property G22_DedRinnoColumn() As DataColumn
            Get
                Return Me.dcG22_DedRinno
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod26Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod26
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal26Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal26
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod27Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod27
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal27Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal27
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod28Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod28
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal28Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal28
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod29Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod29
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal29Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal29
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod34Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod34
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal34Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal34
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod35Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod35
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal35Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal35
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod36Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod36
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal36Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal36
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod37Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod37
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal37Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal37
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod38Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod38
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal38Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal38
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod40Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod40
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal40Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal40
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod41Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod41
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal41Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal41
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod42Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod42
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal42Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal42
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod43Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod43
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal43Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal43
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod44Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod44
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal44Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal44
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod45Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod45
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal45Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal45
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod46Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod46
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal46Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal46
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod47Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod47
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal47Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal47
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod99Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod99
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal99Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal99
            End Get
        End Property
        
        Public ReadOnly Property G22_TotAltriCompNegColumn() As DataColumn
            Get
                Return Me.dcG22_TotAltriCompNeg
            End Get
        End Property
        
        Public ReadOnly Property G23_BonusCapColumn() As DataColumn
            Get
                Return Me.dcG23_BonusCap
            End Get
        End Property
        
        Public ReadOnly Property G23_PatentBox_c2Column() As DataColumn
            Get
                Return Me.dcG23_PatentBox_c2
            End Get
        End Property
        
        Public ReadOnly Property G23_EsenteDocColumn() As DataColumn
            Get
                Return Me.dcG23_EsenteDoc
            End Get
        End Property
        
        Public ReadOnly Property G23_EsenteImpSocC3Column() As DataColumn
            Get
                Return Me.dcG23_EsenteImpSocC3
            End Get
        End Property
        
        Public ReadOnly Property G23_EsenteNaviIntColumn() As DataColumn
            Get
                Return Me.dcG23_EsenteNaviInt
            End Get
        End Property
        
        Public ReadOnly Property G23_EsNaviIntPlusColumn() As DataColumn
            Get
                Return Me.dcG23_EsNaviIntPlus
            End Get
        End Property
        
        Public ReadOnly Property G23_EsNaviPescaC3Column() As DataColumn
            Get
                Return Me.dcG23_EsNaviPescaC3
            End Get
        End Property
        
        Public ReadOnly Property G23_ReddDetTOTColumn() As DataColumn
            Get
                Return Me.dcG23_ReddDetTOT
            End Get
        End Property
        
        Public ReadOnly Property G24_TotCompNegColumn() As DataColumn
            Get
                Return Me.dcG24_TotCompNeg
            End Get
        End Property
        
        Public ReadOnly Property G25_DifferenzaColumn() As DataColumn
            Get
                Return Me.dcG25_Differenza
            End Get
        End Property
        
        Public ReadOnly Property G26_ReddPart_c3Column() As DataColumn
            Get
                Return Me.dcG26_ReddPart_c3
            End Get
        End Property
        
        Public ReadOnly Property G26_ReddPart_TOTColumn() As DataColumn
            Get
                Return Me.dcG26_ReddPart_TOT
            End Get
        End Property
        
        Public ReadOnly Property G27_PerdPart_TOTColumn() As DataColumn
            Get
                Return Me.dcG27_PerdPart_TOT
            End Get
        End Property
        
        Public ReadOnly Property G28_PerditeNoCompColumn() As DataColumn
            Get
                Return Me.dcG28_PerditeNoComp
            End Get
        End Property
        
        Public ReadOnly Property G28_ReddLordo_c2Column() As DataColumn
            Get
                Return Me.dcG28_ReddLordo_c2
            End Get
        End Property
        
        Public ReadOnly Property G29_ErogLib_c2Column() As DataColumn
            Get
                Return Me.dcG29_ErogLib_c2
            End Get
        End Property
        
        Public ReadOnly Property G30_ProvEse_c2Column() As DataColumn
            Get
                Return Me.dcG30_ProvEse_c2
            End Get
        End Property
        
        Public ReadOnly Property G31_ReddPerd_EncSpPfColumn() As DataColumn
            Get
                Return Me.dcG31_ReddPerd_EncSpPf
            End Get
        End Property
        
        Public ReadOnly Property G32_PerdPeriodoSPColumn() As DataColumn
            Get
                Return Me.dcG32_PerdPeriodoSP
            End Get
        End Property
        
        Public ReadOnly Property G32_PerdTrasfLimColumn() As DataColumn
            Get
                Return Me.dcG32_PerdTrasfLim
            End Get
        End Property
        
        Public ReadOnly Property G32_PerdTrasfPienaColumn() As DataColumn
            Get
                Return Me.dcG32_PerdTrasfPiena
            End Get
        End Property
        
        Public ReadOnly Property G32_PerdTrasf_TOTColumn() As DataColumn
            Get
                Return Me.dcG32_PerdTrasf_TOT
            End Get
        End Property
        
        Public ReadOnly Property G33_ACE_SPColumn() As DataColumn
            Get
                Return Me.dcG33_ACE_SP
            End Get
        End Property
        
        Public ReadOnly Property G34_Reddito_ENC_PFColumn() As DataColumn
            Get
                Return Me.dcG34_Reddito_ENC_PF
            End Get
        End Property
        
        Public ReadOnly Property G38_InsusRimanenzeColumn() As DataColumn
            Get
                Return Me.dcG38_InsusRimanenze
            End Get
        End Property
        
        Public ReadOnly Property G38_RimFinaliArt92Column() As DataColumn
            Get
                Return Me.dcG38_RimFinaliArt92
            End Get
        End Property
        
        Public ReadOnly Property G38_RimFinaliArt93Column() As DataColumn
            Get
                Return Me.dcG38_RimFinaliArt93
            End Get
        End Property
        
        Public ReadOnly Property G38_RimFinaliArt94Column() As DataColumn
            Get
                Return Me.dcG38_RimFinaliArt94
            End Get
        End Property
        
        Public ReadOnly Property G41_Art167Column() As DataColumn
            Get
                Return Me.dcG41_Art167
            End Get
        End Property
        
        Public ReadOnly Property G41_CodIdEstColumn() As DataColumn
            Get
                Return Me.dcG41_CodIdEst
            End Get
        End Property
        
        Public ReadOnly Property G41_CodEstColumn() As DataColumn
            Get
                Return Me.dcG41_CodEst
            End Get
        End Property
        
        Public ReadOnly Property G41_Periodo5Column() As DataColumn
            Get
                Return Me.dcG41_Periodo5
            End Get
        End Property
        
        Public ReadOnly Property G41_Periodo4Column() As DataColumn
            Get
                Return Me.dcG41_Periodo4
            End Get
        End Property
        
        Public ReadOnly Property G41_Periodo3Column() As DataColumn
            Get
                Return Me.dcG41_Periodo3
            End Get
        End Property
        
        Public ReadOnly Property G41_Periodo2Column() As DataColumn
            Get
                Return Me.dcG41_Periodo2
            End Get
        End Property
        
        Public ReadOnly Property G41_Periodo1Column() As DataColumn
            Get
                Return Me.dcG41_Periodo1
            End Get
        End Property
        
        Public ReadOnly Property G41_PerdNettaColumn() As DataColumn
            Get
                Return Me.dcG41_PerdNetta
            End Get
        End Property
        
        Public ReadOnly Property G41_PerdNettaRicColumn() As DataColumn
            Get
                Return Me.dcG41_PerdNettaRic
            End Get
        End Property
        
        Public ReadOnly Property G41_ReddImpColumn() As DataColumn
            Get
                Return Me.dcG41_ReddImp
            End Get
        End Property
        
        Public ReadOnly Property G41_PerdNettaResColumn() As DataColumn
            Get
                Return Me.dcG41_PerdNettaRes
            End Get
        End Property
        
        Public ReadOnly Property G41_PerdNettaResTrColumn() As DataColumn
            Get
                Return Me.dcG41_PerdNettaResTr
            End Get
        End Property
        
        Public ReadOnly Property G41_CodFisColumn() As DataColumn
            Get
                Return Me.dcG41_CodFis
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod49Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod49
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal49Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal49
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimCod50Column() As DataColumn
            Get
                Return Me.dcG22_VarDimCod50
            End Get
        End Property
        
        Public ReadOnly Property G22_VarDimVal50Column() As DataColumn
            Get
                Return Me.dcG22_VarDimVal50
            End Get
        End Property
        
        ''' <summary>
        ''' Not one of the parts FindByKey passes, so a row cannot be looked up through it with
        ''' FindByKey.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        ''' <summary>
        ''' Fourth key column in FindByKey, passed as an Integer.
        ''' </summary>
        Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
            Get
                Return Me.dcSys_ProcessId
            End Get
        End Property
        
        ''' <summary>
        ''' Fifth and last key column in FindByKey, passed as an Integer.
        ''' </summary>
        Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
            Get
                Return Me.dcSys_UserNumber
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in the collection, including rows marked Deleted that are still pending
        ''' AcceptChanges. An empty table gives 0.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional access, from 0 to Count - 1. An index outside that range throws
        ''' IndexOutOfRangeException. Positions shift when rows are removed, so they are no lasting
        ''' handle to a row; FindByKey is.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_358Row
            Get
                ' Rows marked Deleted but not yet accepted still sit at their position. Reading
                ' their fields through the typed properties throws
                ' DeletedRowInaccessibleException.
                Return CType(Me.Rows(index),_750_358Row)
            End Get
        End Property
        
        ''' <summary>
        ''' The copy gets this table's schema but none of bridator rows.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            ' The cast holds because MyBase.Clone creates the new table as this same type, not as
            ' a plain DataTable.
            Dim cln As _750_358DataTable = CType(MyBase.Clone,_750_358DataTable)
            ' The column properties return the dc fields, not a lookup by name. InitVars is
            ' therefore run on the clone before it is returned, so no caller sees the clone before
            ' that step.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The new row is detached and filled with column defaults. It is not counted or found by
        ''' FindByKey until Add_750_358Row attaches it. Bridator key fields must be set before that call,
        ''' or the add can clash with the key of another row.
        ''' </summary>
        Public Function New_750_358Row() As _750_358Row
            ' The cast holds because NewRowFromBuilder below builds every row of this table as
            ' _750_358Row.
            Return CType(Me.NewRow,_750_358Row)
        End Function
        
        ''' <summary>
        ''' Takes the row out of the collection at once, like Delete followed by AcceptChanges. It
        ''' is not left in the Deleted state, so a later adapter update sends no delete for it. Use
        ''' the row's own Delete when the deletion has to reach the store.
        ''' </summary>
        Public Sub Remove_750_358Row(ByVal row As _750_358Row)
            ' Throws ArgumentException if the row is not in this table.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Attaches a row made by New_750_358Row. A row already in this table, or one belonging to
        ''' another table, throws ArgumentException. A row whose key matches an existing row fails
        ''' the primary key with ConstraintException while constraints are enforced.
        ''' </summary>
        Public Sub Add_750_358Row(ByVal row As _750_358Row)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Lets the table be used directly in For Each. Items come out as Object, so the loop
        ''' variable has to be typed as _750_358Row. Deleted rows pending AcceptChanges are
        ''' included. Adding or removing rows inside the loop throws InvalidOperationException on
        ''' the next step.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator _
                    Implements IEnumerable.GetEnumerator
            ' The enumerator walks the live collection, not a copy.
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Every row this table creates, whether through NewRow, a load or a merge, comes out as
        ''' the typed row. The casts in Item, New_750_358Row and FindByKey rely on this.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_358Row(builder)
        End Function
        
        ''' <summary>
        ''' Has to name the same type that NewRowFromBuilder builds. Otherwise the framework's row
        ''' arrays and the casts here would disagree.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_358Row)
        End Function
        
        ''' <summary>
        ''' Looks up one row by the full five-part key, in this order: ChiavePadre, ChiaveCustom,
        ''' ChiaveMov, Sys_ProcessId, Sys_UserNumber. It returns Nothing when no row matches. There
        ''' can be no second match, since Find only works against the table's primary key and a
        ''' primary key keeps the combination unique.
        ''' </summary>
        Public Function FindByKey(ChiavePadre As String, ChiaveCustom As String, ChiaveMov As String, Sys_ProcessId As Integer, Sys_UserNumber As Integer) As _750_358Row
            ' The array order must match the column order of the table's PrimaryKey. If the table
            ' has no primary key, Find throws MissingPrimaryKeyException. If the key has a
            ' different number of columns, it throws ArgumentException. Swapping two parts of the
            ' same type, such as ChiaveCustom and ChiaveMov, does not throw. It just finds a
            ' different row, or none.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}),_750_358Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <DebuggerStepThrough()>  _
    Partial Public Class _750_358Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Friend, so rows come only from the table's NewRowFromBuilder and never from outside
        ''' code.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because only _750_358DataTable builds this row type, through
            ' NewRowFromBuilder.
            Me.dt750_358 = CType(Me.Table,_750_358DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                ' The column name is passed along with the raw value, so GetFieldString has the
                ' name at hand for the field it reads. Me(column) reads the current version, so on
                ' a row marked Deleted this throws before GetFieldString is reached.
                Return Me.GetFieldString(Me(Me.dt750_358.FLAGColumn), Me.dt750_358.FLAGColumn.ColumnName)
            End Get
            Set
                ' The current value is read first and handed to SetField next to the new one. As
                ' with the getter, that read throws on a row marked Deleted.
                Me.SetField(Me(Me.dt750_358.FLAGColumn), value, Me.dt750_358.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                ' Readable on a detached row as well, which lets the key be checked before
                ' Add_750_358Row.
                Return Me.GetFieldString(Me(Me.dt750_358.ChiavePadreColumn), Me.dt750_358.ChiavePadreColumn.ColumnName)
            End Get
            Set
                ' ChiavePadre is the first part of the key FindByKey searches on. Changing it
                ' files the row under a new key. On an attached row the new combination must not
                ' match another row's, or the primary key rejects it while constraints are
                ' enforced.
                Me.SetField(Me(Me.dt750_358.ChiavePadreColumn), value, Me.dt750_358.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.ChiaveCustomColumn), Me.dt750_358.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                ' Second part of the FindByKey key. The same uniqueness rule applies as for
                ' ChiavePadre.
                Me.SetField(Me(Me.dt750_358.ChiaveCustomColumn), value, Me.dt750_358.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
