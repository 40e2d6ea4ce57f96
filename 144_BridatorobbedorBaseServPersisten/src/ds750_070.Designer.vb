Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_070
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Private dt750_070 As _750_070DataTable

    Public Sub New()
        MyBase.New()
        Call InitClass()
    End Sub

    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New()

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))            

            If Not ds.Tables("750_070") Is Nothing Then
                Me.Tables.Add(New _750_070DataTable(ds.Tables("750_070")))
            End If

            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints

            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)

            Call InitVars()

        Else
            Call InitClass()
        End If

        Call GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        Me.dt750_070 = CType(Me.Tables("750_070"), _750_070DataTable)
        If Not Me.dt750_070 Is Nothing Then Me.dt750_070.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_070"
        Me.EnforceConstraints = True

        Me.dt750_070 = New _750_070DataTable()
        Me.Tables.Add(Me.dt750_070)
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase

        Dim objdt As Global.System.Data.DataTable
        For Each objdt In Me.Tables
            If objdt.GetType.Equals(objtype) Then

                Return CType(objdt, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next

        Return Nothing
    End Function

    Public ReadOnly Property _750_070() As _750_070DataTable
        Get
            Return Me.dt750_070
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ds750_070 = CType(MyBase.Clone, ds750_070)

        cln.InitVars()
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_070DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable

        Private dcFLAG As Global.System.Data.DataColumn
        Private dcDatVar As Global.System.Data.DataColumn
        Private dcOraVar As Global.System.Data.DataColumn
        Private dcFlagEdit As Global.System.Data.DataColumn
        Private dcChiavePadre As Global.System.Data.DataColumn
        Private dcGestAnagra As Global.System.Data.DataColumn
        Private dcNoChiusa As Global.System.Data.DataColumn
        Private dcVisErrori As Global.System.Data.DataColumn
        Private dcGestF24 As Global.System.Data.DataColumn
        Private dcKEYCAF As Global.System.Data.DataColumn
        Private dcFiller2 As Global.System.Data.DataColumn
        Private dcSceltaAccesso As Global.System.Data.DataColumn
        Private dcGestImmobili As Global.System.Data.DataColumn
        Private dcFiller3 As Global.System.Data.DataColumn
        Private dcFiller4 As Global.System.Data.DataColumn
        Private dcGestNote As Global.System.Data.DataColumn
        Private dcCheckConversione As Global.System.Data.DataColumn
        Private dcFiller5 As Global.System.Data.DataColumn
        Private dcNomeFileSaldo As Global.System.Data.DataColumn
        Private dcDescrizioneSaldo As Global.System.Data.DataColumn
        Private dcNomeFileAcc As Global.System.Data.DataColumn
        Private dcDescrizioneAcc As Global.System.Data.DataColumn
        Private dcNomeFileCirc As Global.System.Data.DataColumn
        Private dcDescrizioneCirc As Global.System.Data.DataColumn
        Private dcVerificaComp As Global.System.Data.DataColumn
        Private dcNomeFileVers As Global.System.Data.DataColumn
        Private dcDescrizioneVers As Global.System.Data.DataColumn
        Private dcFileLavSimula As Global.System.Data.DataColumn
        Private dcNascondiAtt As Global.System.Data.DataColumn
        Private dcRipDatiTrasfSoc As Global.System.Data.DataColumn
        Private dcModCompInt As Global.System.Data.DataColumn
        Private dcRapprAmm As Global.System.Data.DataColumn
        Private dcSocNudPropr As Global.System.Data.DataColumn
        Private dcCreRXF24 As Global.System.Data.DataColumn
        Private dcF24SoloVers As Global.System.Data.DataColumn
        Private dcFiltroMessaggi As Global.System.Data.DataColumn
        Private dcModUtiCreRX As Global.System.Data.DataColumn
        Private dcPrefissoTok As Global.System.Data.DataColumn
        Private dcDataTerminePres As Global.System.Data.DataColumn
        Private dcFileLavRidAccPrev As Global.System.Data.DataColumn
        Private dcPercorsoCSVZoom As Global.System.Data.DataColumn
        Private dcSys_Identity As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("750_070")
            InitClass()
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
            Me.dcChiavePadre = Me.Columns("ChiavePadre")
            Me.dcGestAnagra = Me.Columns("GestAnagra")
            Me.dcNoChiusa = Me.Columns("NoChiusa")
            Me.dcVisErrori = Me.Columns("VisErrori")
            Me.dcGestF24 = Me.Columns("GestF24")
            Me.dcKEYCAF = Me.Columns("KEYCAF")
            Me.dcFiller2 = Me.Columns("Filler2")
            Me.dcSceltaAccesso = Me.Columns("SceltaAccesso")
            Me.dcGestImmobili = Me.Columns("GestImmobili")
            Me.dcFiller3 = Me.Columns("Filler3")
            Me.dcFiller4 = Me.Columns("Filler4")
            Me.dcGestNote = Me.Columns("GestNote")
            Me.dcCheckConversione = Me.Columns("CheckConversione")
            Me.dcFiller5 = Me.Columns("Filler5")
            Me.dcNomeFileSaldo = Me.Columns("NomeFileSaldo")
            Me.dcDescrizioneSaldo = Me.Columns("DescrizioneSaldo")
            Me.dcNomeFileAcc = Me.Columns("NomeFileAcc")
            Me.dcDescrizioneAcc = Me.Columns("DescrizioneAcc")
            Me.dcNomeFileCirc = Me.Columns("NomeFileCirc")
            Me.dcDescrizioneCirc = Me.Columns("DescrizioneCirc")
            Me.dcVerificaComp = Me.Columns("VerificaComp")
            Me.dcNomeFileVers = Me.Columns("NomeFileVers")
            Me.dcDescrizioneVers = Me.Columns("DescrizioneVers")
            Me.dcFileLavSimula = Me.Columns("FileLavSimula")
            Me.dcNascondiAtt = Me.Columns("NascondiAtt")
            Me.dcRipDatiTrasfSoc = Me.Columns("RipDatiTrasfSoc")
            Me.dcModCompInt = Me.Columns("ModCompInt")
            Me.dcRapprAmm = Me.Columns("RapprAmm")
            Me.dcSocNudPropr = Me.Columns("SocNudPropr")
            Me.dcCreRXF24 = Me.Columns("CreRXF24")
            Me.dcF24SoloVers = Me.Columns("F24SoloVers")
            Me.dcFiltroMessaggi = Me.Columns("FiltroMessaggi")
            Me.dcModUtiCreRX = Me.Columns("ModUtiCreRX")
            Me.dcPrefissoTok = Me.Columns("PrefissoTok")
            Me.dcDataTerminePres = Me.Columns("DataTerminePres")
            Me.dcFileLavRidAccPrev = Me.Columns("FileLavRidAccPrev")
            Me.dcPercorsoCSVZoom = Me.Columns("PercorsoCSVZoom")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
        End Sub

        Private Sub InitClass()
            Me.dcFLAG = New Global.System.Data.DataColumn("FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)

            Me.dcDatVar = New Global.System.Data.DataColumn("DatVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(Me.dcDatVar)

            Me.dcOraVar = New Global.System.Data.DataColumn("OraVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(Me.dcOraVar)

            Me.dcFlagEdit = New Global.System.Data.DataColumn("FlagEdit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(Me.dcFlagEdit)

            Me.dcChiavePadre = New Global.System.Data.DataColumn("ChiavePadre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 3
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiavePadre)

            Me.dcGestAnagra = New Global.System.Data.DataColumn("GestAnagra", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcGestAnagra)

            Me.dcNoChiusa = New Global.System.Data.DataColumn("NoChiusa", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcNoChiusa)

            Me.dcVisErrori = New Global.System.Data.DataColumn("VisErrori", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcVisErrori)

            Me.dcGestF24 = New Global.System.Data.DataColumn("GestF24", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcGestF24)

            Me.dcKEYCAF = New Global.System.Data.DataColumn("KEYCAF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcKEYCAF.MaxLength = 3
            Me.Columns.Add(Me.dcKEYCAF)

            Me.dcFiller2 = New Global.System.Data.DataColumn("Filler2", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFiller2)

            Me.dcSceltaAccesso = New Global.System.Data.DataColumn("SceltaAccesso", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcSceltaAccesso)

            Me.dcGestImmobili = New Global.System.Data.DataColumn("GestImmobili", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcGestImmobili)

            Me.dcFiller3 = New Global.System.Data.DataColumn("Filler3", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFiller3)

            Me.dcFiller4 = New Global.System.Data.DataColumn("Filler4", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFiller4)

            Me.dcGestNote = New Global.System.Data.DataColumn("GestNote", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcGestNote)

            Me.dcCheckConversione = New Global.System.Data.DataColumn("CheckConversione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCheckConversione)

            Me.dcFiller5 = New Global.System.Data.DataColumn("Filler5", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFiller5)

            Me.dcNomeFileSaldo = New Global.System.Data.DataColumn("NomeFileSaldo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNomeFileSaldo.MaxLength = 50
            Me.Columns.Add(Me.dcNomeFileSaldo)

            Me.dcDescrizioneSaldo = New Global.System.Data.DataColumn("DescrizioneSaldo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDescrizioneSaldo.MaxLength = 50
            Me.Columns.Add(Me.dcDescrizioneSaldo)

            Me.dcNomeFileAcc = New Global.System.Data.DataColumn("NomeFileAcc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNomeFileAcc.MaxLength = 50
            Me.Columns.Add(Me.dcNomeFileAcc)

            Me.dcDescrizioneAcc = New Global.System.Data.DataColumn("DescrizioneAcc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDescrizioneAcc.MaxLength = 50
            Me.Columns.Add(Me.dcDescrizioneAcc)

            Me.dcNomeFileCirc = New Global.System.Data.DataColumn("NomeFileCirc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNomeFileCirc.MaxLength = 50
            Me.Columns.Add(Me.dcNomeFileCirc)

            Me.dcDescrizioneCirc = New Global.System.Data.DataColumn("DescrizioneCirc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDescrizioneCirc.MaxLength = 50
            Me.Columns.Add(Me.dcDescrizioneCirc)

            Me.dcVerificaComp = New Global.System.Data.DataColumn("VerificaComp", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcVerificaComp)

            Me.dcNomeFileVers = New Global.System.Data.DataColumn("NomeFileVers", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNomeFileVers.MaxLength = 50
            Me.Columns.Add(Me.dcNomeFileVers)

            Me.dcDescrizioneVers = New Global.System.Data.DataColumn("DescrizioneVers", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDescrizioneVers.MaxLength = 50
            Me.Columns.Add(Me.dcDescrizioneVers)

            Me.dcFileLavSimula = New Global.System.Data.DataColumn("FileLavSimula", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFileLavSimula.MaxLength = 3
            Me.Columns.Add(Me.dcFileLavSimula)

            Me.dcNascondiAtt = New Global.System.Data.DataColumn("NascondiAtt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNascondiAtt.MaxLength = 1
            Me.Columns.Add(Me.dcNascondiAtt)

            Me.dcRipDatiTrasfSoc = New Global.System.Data.DataColumn("RipDatiTrasfSoc", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRipDatiTrasfSoc)

            Me.dcModCompInt = New Global.System.Data.DataColumn("ModCompInt", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcModCompInt)

            Me.dcRapprAmm = New Global.System.Data.DataColumn("RapprAmm", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRapprAmm)

            Me.dcSocNudPropr = New Global.System.Data.DataColumn("SocNudPropr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcSocNudPropr)

            Me.dcCreRXF24 = New Global.System.Data.DataColumn("CreRXF24", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreRXF24)

            Me.dcF24SoloVers = New Global.System.Data.DataColumn("F24SoloVers", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcF24SoloVers)

            Me.dcFiltroMessaggi = New Global.System.Data.DataColumn("FiltroMessaggi", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFiltroMessaggi)

            Me.dcModUtiCreRX = New Global.System.Data.DataColumn("ModUtiCreRX", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcModUtiCreRX)

            Me.dcPrefissoTok = New Global.System.Data.DataColumn("PrefissoTok", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcPrefissoTok.MaxLength = 3
            Me.Columns.Add(Me.dcPrefissoTok)

            Me.dcDataTerminePres = New Global.System.Data.DataColumn("DataTerminePres", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDataTerminePres.MaxLength = 8
            Me.Columns.Add(Me.dcDataTerminePres)

            Me.dcFileLavRidAccPrev = New Global.System.Data.DataColumn("FileLavRidAccPrev", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFileLavRidAccPrev.MaxLength = 3
            Me.Columns.Add(Me.dcFileLavRidAccPrev)

            Me.dcPercorsoCSVZoom = New Global.System.Data.DataColumn("PercorsoCSVZoom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcPercorsoCSVZoom.MaxLength = 160
            Me.Columns.Add(Me.dcPercorsoCSVZoom)

            Me.dcSys_Identity = New Global.System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)

            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Uqc750_070", New Global.System.Data.DataColumn() {Me.dcChiavePadre}, True))

        End Sub

        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property GestAnagraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcGestAnagra
            End Get
        End Property

        Public ReadOnly Property NoChiusaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoChiusa
            End Get
        End Property

        Public ReadOnly Property VisErroriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVisErrori
            End Get
        End Property

        Public ReadOnly Property GestF24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcGestF24
            End Get
        End Property

        Public ReadOnly Property KEYCAFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKEYCAF
            End Get
        End Property

        Public ReadOnly Property Filler2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller2
            End Get
        End Property

        Public ReadOnly Property SceltaAccessoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSceltaAccesso
            End Get
        End Property

        Public ReadOnly Property GestImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcGestImmobili
            End Get
        End Property

        Public ReadOnly Property Filler3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller3
            End Get
        End Property

        Public ReadOnly Property Filler4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller4
            End Get
        End Property

        Public ReadOnly Property GestNoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcGestNote
            End Get
        End Property

        Public ReadOnly Property CheckConversioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCheckConversione
            End Get
        End Property

        Public ReadOnly Property Filler5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller5
            End Get
        End Property

        Public ReadOnly Property NomeFileSaldoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeFileSaldo
            End Get
        End Property

        Public ReadOnly Property DescrizioneSaldoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDescrizioneSaldo
            End Get
        End Property

        Public ReadOnly Property NomeFileAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeFileAcc
            End Get
        End Property

        Public ReadOnly Property DescrizioneAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDescrizioneAcc
            End Get
        End Property

        Public ReadOnly Property NomeFileCircColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeFileCirc
            End Get
        End Property

        Public ReadOnly Property DescrizioneCircColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDescrizioneCirc
            End Get
        End Property

        Public ReadOnly Property VerificaCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVerificaComp
            End Get
        End Property

        Public ReadOnly Property NomeFileVersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeFileVers
            End Get
        End Property

        Public ReadOnly Property DescrizioneVersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDescrizioneVers
            End Get
        End Property

        Public ReadOnly Property FileLavSimulaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFileLavSimula
            End Get
        End Property

        Public ReadOnly Property NascondiAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNascondiAtt
            End Get
        End Property

        Public ReadOnly Property RipDatiTrasfSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRipDatiTrasfSoc
            End Get
        End Property

        Public ReadOnly Property ModCompIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcModCompInt
            End Get
        End Property

        Public ReadOnly Property RapprAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRapprAmm
            End Get
        End Property

        Public ReadOnly Property SocNudProprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocNudPropr
            End Get
        End Property

        Public ReadOnly Property CreRXF24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRXF24
            End Get
        End Property

        Public ReadOnly Property F24SoloVersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF24SoloVers
            End Get
        End Property

        Public ReadOnly Property FiltroMessaggiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiltroMessaggi
            End Get
        End Property

        Public ReadOnly Property ModUtiCreRXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcModUtiCreRX
            End Get
        End Property

        Public ReadOnly Property PrefissoTokColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrefissoTok
            End Get
        End Property

        Public ReadOnly Property DataTerminePresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataTerminePres
            End Get
        End Property

        Public ReadOnly Property FileLavRidAccPrevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFileLavRidAccPrev
            End Get
        End Property

        Public ReadOnly Property PercorsoCSVZoomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPercorsoCSVZoom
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

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_070Row
            Get
                Return CType(Me.Rows(index), _750_070Row)
            End Get
        End Property

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_070DataTable = CType(MyBase.Clone, _750_070DataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_070Row() As _750_070Row
            Return CType(Me.NewRow, _750_070Row)
        End Function

        Public Sub Remove_750_070Row(ByVal row As _750_070Row)
            Me.Rows.Remove(row)
        End Sub

        Public Overloads Sub Add_750_070Row(ByVal row As _750_070Row)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_070Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_070Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadre As String) As _750_070Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre}), _750_070Row)
        End Function

    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_070Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_070 As _750_070DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_070 = CType(Me.Table, _750_070DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.FLAGColumn), Me.dt750_070.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.FLAGColumn), value, Me.dt750_070.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.DatVarColumn), Me.dt750_070.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.DatVarColumn), value, Me.dt750_070.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.OraVarColumn), Me.dt750_070.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.OraVarColumn), value, Me.dt750_070.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.FlagEditColumn), Me.dt750_070.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.FlagEditColumn), value, Me.dt750_070.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.ChiavePadreColumn), Me.dt750_070.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.ChiavePadreColumn), value, Me.dt750_070.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property GestAnagra() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.GestAnagraColumn), Me.dt750_070.GestAnagraColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("1|2|3".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna GestAnagra della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.GestAnagraColumn), value, Me.dt750_070.GestAnagraColumn.ColumnName)
            End Set
        End Property

        Public Property NoChiusa() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.NoChiusaColumn), Me.dt750_070.NoChiusaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna NoChiusa della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.NoChiusaColumn), value, Me.dt750_070.NoChiusaColumn.ColumnName)
            End Set
        End Property

        Public Property VisErrori() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.VisErroriColumn), Me.dt750_070.VisErroriColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_070.VisErroriColumn), value, Me.dt750_070.VisErroriColumn.ColumnName)
            End Set
        End Property

        Public Property GestF24() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.GestF24Column), Me.dt750_070.GestF24Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna GestF24 della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.GestF24Column), value, Me.dt750_070.GestF24Column.ColumnName)
            End Set
        End Property

        Public Property KEYCAF() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.KEYCAFColumn), Me.dt750_070.KEYCAFColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.KEYCAFColumn), value, Me.dt750_070.KEYCAFColumn.ColumnName)
            End Set
        End Property

        Public Property Filler2() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.Filler2Column), Me.dt750_070.Filler2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_070.Filler2Column), value, Me.dt750_070.Filler2Column.ColumnName)
            End Set
        End Property

        Public Property SceltaAccesso() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.SceltaAccessoColumn), Me.dt750_070.SceltaAccessoColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SceltaAccesso della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.SceltaAccessoColumn), value, Me.dt750_070.SceltaAccessoColumn.ColumnName)
            End Set
        End Property

        Public Property GestImmobili() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.GestImmobiliColumn), Me.dt750_070.GestImmobiliColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_070.GestImmobiliColumn), value, Me.dt750_070.GestImmobiliColumn.ColumnName)
            End Set
        End Property

        Public Property Filler3() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.Filler3Column), Me.dt750_070.Filler3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_070.Filler3Column), value, Me.dt750_070.Filler3Column.ColumnName)
            End Set
        End Property

        Public Property Filler4() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.Filler4Column), Me.dt750_070.Filler4Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_070.Filler4Column), value, Me.dt750_070.Filler4Column.ColumnName)
            End Set
        End Property

        Public Property GestNote() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.GestNoteColumn), Me.dt750_070.GestNoteColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna GestNote della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.GestNoteColumn), value, Me.dt750_070.GestNoteColumn.ColumnName)
            End Set
        End Property

        Public Property CheckConversione() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.CheckConversioneColumn), Me.dt750_070.CheckConversioneColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CheckConversione della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.CheckConversioneColumn), value, Me.dt750_070.CheckConversioneColumn.ColumnName)
            End Set
        End Property

        Public Property Filler5() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.Filler5Column), Me.dt750_070.Filler5Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(Me.dt750_070.Filler5Column), value, Me.dt750_070.Filler5Column.ColumnName)
            End Set
        End Property

        Public Property NomeFileSaldo() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.NomeFileSaldoColumn), Me.dt750_070.NomeFileSaldoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.NomeFileSaldoColumn), value, Me.dt750_070.NomeFileSaldoColumn.ColumnName)
            End Set
        End Property

        Public Property DescrizioneSaldo() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.DescrizioneSaldoColumn), Me.dt750_070.DescrizioneSaldoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.DescrizioneSaldoColumn), value, Me.dt750_070.DescrizioneSaldoColumn.ColumnName)
            End Set
        End Property

        Public Property NomeFileAcc() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.NomeFileAccColumn), Me.dt750_070.NomeFileAccColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.NomeFileAccColumn), value, Me.dt750_070.NomeFileAccColumn.ColumnName)
            End Set
        End Property

        Public Property DescrizioneAcc() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.DescrizioneAccColumn), Me.dt750_070.DescrizioneAccColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.DescrizioneAccColumn), value, Me.dt750_070.DescrizioneAccColumn.ColumnName)
            End Set
        End Property

        Public Property NomeFileCirc() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.NomeFileCircColumn), Me.dt750_070.NomeFileCircColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.NomeFileCircColumn), value, Me.dt750_070.NomeFileCircColumn.ColumnName)
            End Set
        End Property

        Public Property DescrizioneCirc() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.DescrizioneCircColumn), Me.dt750_070.DescrizioneCircColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.DescrizioneCircColumn), value, Me.dt750_070.DescrizioneCircColumn.ColumnName)
            End Set
        End Property

        Public Property VerificaComp() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.VerificaCompColumn), Me.dt750_070.VerificaCompColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna VerificaComp della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.VerificaCompColumn), value, Me.dt750_070.VerificaCompColumn.ColumnName)
            End Set
        End Property

        Public Property NomeFileVers() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.NomeFileVersColumn), Me.dt750_070.NomeFileVersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.NomeFileVersColumn), value, Me.dt750_070.NomeFileVersColumn.ColumnName)
            End Set
        End Property

        Public Property DescrizioneVers() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.DescrizioneVersColumn), Me.dt750_070.DescrizioneVersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.DescrizioneVersColumn), value, Me.dt750_070.DescrizioneVersColumn.ColumnName)
            End Set
        End Property

        Public Property FileLavSimula() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.FileLavSimulaColumn), Me.dt750_070.FileLavSimulaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.FileLavSimulaColumn), value, Me.dt750_070.FileLavSimulaColumn.ColumnName)
            End Set
        End Property

        Public Property NascondiAtt() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.NascondiAttColumn), Me.dt750_070.NascondiAttColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.NascondiAttColumn), value, Me.dt750_070.NascondiAttColumn.ColumnName)
            End Set
        End Property

        Public Property RipDatiTrasfSoc() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.RipDatiTrasfSocColumn), Me.dt750_070.RipDatiTrasfSocColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipDatiTrasfSoc della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.RipDatiTrasfSocColumn), value, Me.dt750_070.RipDatiTrasfSocColumn.ColumnName)
            End Set
        End Property

        Public Property ModCompInt() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.ModCompIntColumn), Me.dt750_070.ModCompIntColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ModCompInt della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.ModCompIntColumn), value, Me.dt750_070.ModCompIntColumn.ColumnName)
            End Set
        End Property

        Public Property RapprAmm() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.RapprAmmColumn), Me.dt750_070.RapprAmmColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RapprAmm della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.RapprAmmColumn), value, Me.dt750_070.RapprAmmColumn.ColumnName)
            End Set
        End Property

        Public Property SocNudPropr() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.SocNudProprColumn), Me.dt750_070.SocNudProprColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SocNudPropr della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.SocNudProprColumn), value, Me.dt750_070.SocNudProprColumn.ColumnName)
            End Set
        End Property

        Public Property CreRXF24() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.CreRXF24Column), Me.dt750_070.CreRXF24Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CreRXF24 della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.CreRXF24Column), value, Me.dt750_070.CreRXF24Column.ColumnName)
            End Set
        End Property

        Public Property F24SoloVers() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.F24SoloVersColumn), Me.dt750_070.F24SoloVersColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna F24SoloVers della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.F24SoloVersColumn), value, Me.dt750_070.F24SoloVersColumn.ColumnName)
            End Set
        End Property

        Public Property FiltroMessaggi() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.FiltroMessaggiColumn), Me.dt750_070.FiltroMessaggiColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FiltroMessaggi della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.FiltroMessaggiColumn), value, Me.dt750_070.FiltroMessaggiColumn.ColumnName)
            End Set
        End Property

        Public Property ModUtiCreRX() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_070.ModUtiCreRXColumn), Me.dt750_070.ModUtiCreRXColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ModUtiCreRX della tabella 750_070", value.ToString))
                    Exit Property
                End If
                SetField(Me(Me.dt750_070.ModUtiCreRXColumn), value, Me.dt750_070.ModUtiCreRXColumn.ColumnName)
            End Set
        End Property

        Public Property PrefissoTok() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.PrefissoTokColumn), Me.dt750_070.PrefissoTokColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.PrefissoTokColumn), value, Me.dt750_070.PrefissoTokColumn.ColumnName)
            End Set
        End Property

        Public Property DataTerminePres() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.DataTerminePresColumn), Me.dt750_070.DataTerminePresColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.DataTerminePresColumn), value, Me.dt750_070.DataTerminePresColumn.ColumnName)
            End Set
        End Property

        Public Property FileLavRidAccPrev() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.FileLavRidAccPrevColumn), Me.dt750_070.FileLavRidAccPrevColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.FileLavRidAccPrevColumn), value, Me.dt750_070.FileLavRidAccPrevColumn.ColumnName)
            End Set
        End Property

        Public Property PercorsoCSVZoom() As String
            Get
                Return GetFieldString(Me(Me.dt750_070.PercorsoCSVZoomColumn), Me.dt750_070.PercorsoCSVZoomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_070.PercorsoCSVZoomColumn), value, Me.dt750_070.PercorsoCSVZoomColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(Me(Me.dt750_070.Sys_IdentityColumn), Me.dt750_070.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(Me(Me.dt750_070.Sys_IdentityColumn), value, Me.dt750_070.Sys_IdentityColumn.ColumnName)
            End Set
        End Property


    End Class

End Class
