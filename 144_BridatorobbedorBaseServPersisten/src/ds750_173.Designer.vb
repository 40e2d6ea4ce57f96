Option Strict Off
Option Explicit On

Imports System.Data.SqlTypes
Imports Bridator.Framework.Base.Serv_DefBase

<Serializable(), _
DebuggerStepThrough()> _
Public Class ds750_173
    Inherits DataSetBase


    Private dt750_173 As _750_173DataTable

    Public Sub New()
        MyBase.New()

        InitClass()
    End Sub

    ' Costruttore Protected
    Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)

        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_173")) Is Nothing) Then
                Me.Tables.Add(New _750_173DataTable(ds.Tables("750_173")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.InitClass()
        End If

        MyBase.GetSerializationData(info, context)

    End Sub
    Friend Sub InitVars()
        Me.dt750_173 = CType(Me.Tables("750_173"), _750_173DataTable)

        If Not dt750_173 Is Nothing Then
            Me.dt750_173.InitVars()
        End If
    End Sub
    Private Sub InitClass()
        DataSetName = "ds750_173"
        EnforceConstraints = True

        dt750_173 = New _750_173DataTable()
        Tables.Add(dt750_173)

    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim tb As DataTable
        For Each tb In Me.Tables
            If Object.Equals(tb.GetType(), objtype) = True Then
                Return CType(tb, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_173() As _750_173DataTable
        Get
            Return dt750_173
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim Ds As ds750_173 = CType(MyBase.Clone, ds750_173)
        Ds.InitVars()
        Return Ds
    End Function

    <DebuggerStepThrough()> _
    Public Class _750_173DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcKeyDic As System.Data.DataColumn
        Private dcKeyRagSoc As System.Data.DataColumn
        Private dcKeyCodFis As System.Data.DataColumn
        Private dcKeyCodAnag As System.Data.DataColumn
        Private dcCompilata As System.Data.DataColumn
        Private dcCompilata_IRAP As System.Data.DataColumn
        Private dcChiusa As System.Data.DataColumn
        Private dcStampata As System.Data.DataColumn
        Private dcStampata_IRAP As System.Data.DataColumn
        Private dcScaricata As System.Data.DataColumn
        Private dcScaricata_IRAP As System.Data.DataColumn
        Private dcInviata As System.Data.DataColumn
        Private dcInviata_IRAP As System.Data.DataColumn
        Private dcAccolta As System.Data.DataColumn
        Private dcAccolta_IRAP As System.Data.DataColumn
        Private dcScartata As System.Data.DataColumn
        Private dcScartata_IRAP As System.Data.DataColumn
        Private dcTipoDich As System.Data.DataColumn
        Private dcTipoDich_IRAP As System.Data.DataColumn
        Private dcControllata As System.Data.DataColumn
        Private dcControllata_IRAP As System.Data.DataColumn
        Private dcStatoMessaggiRedd As System.Data.DataColumn
        Private dcStatoMessaggiIrap As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_ProcessId As System.Data.DataColumn
        Private dcSys_UserNumber As System.Data.DataColumn

        Friend Sub New()
            MyBase.New("750_173")
            InitClass()
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
        Friend Sub InitVars()
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcKeyDic = MyBase.Columns("KeyDic")
            dcKeyRagSoc = MyBase.Columns("KeyRagSoc")
            dcKeyCodFis = MyBase.Columns("KeyCodFis")
            dcKeyCodAnag = MyBase.Columns("KeyCodAnag")
            dcCompilata = MyBase.Columns("Compilata")
            dcCompilata_IRAP = MyBase.Columns("Compilata_IRAP")
            dcChiusa = MyBase.Columns("Chiusa")
            dcStampata = MyBase.Columns("Stampata")
            dcStampata_IRAP = MyBase.Columns("Stampata_IRAP")
            dcScaricata = MyBase.Columns("Scaricata")
            dcScaricata_IRAP = MyBase.Columns("Scaricata_IRAP")
            dcInviata = MyBase.Columns("Inviata")
            dcInviata_IRAP = MyBase.Columns("Inviata_IRAP")
            dcAccolta = MyBase.Columns("Accolta")
            dcAccolta_IRAP = MyBase.Columns("Accolta_IRAP")
            dcScartata = MyBase.Columns("Scartata")
            dcScartata_IRAP = MyBase.Columns("Scartata_IRAP")
            dcTipoDich = MyBase.Columns("TipoDich")
            dcTipoDich_IRAP = MyBase.Columns("TipoDich_IRAP")
            dcControllata = MyBase.Columns("Controllata")
            dcControllata_IRAP = MyBase.Columns("Controllata_IRAP")
            dcStatoMessaggiRedd = MyBase.Columns("StatoMessaggiRedd")
            dcStatoMessaggiIrap = MyBase.Columns("StatoMessaggiIrap")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")

        End Sub
        Private Sub InitClass()
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            dcKeyDic = New System.Data.DataColumn("KeyDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyDic.MaxLength = 4
            dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyDic)
            dcKeyRagSoc = New System.Data.DataColumn("KeyRagSoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyRagSoc.MaxLength = 40
            dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyRagSoc)
            dcKeyCodFis = New System.Data.DataColumn("KeyCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyCodFis.MaxLength = 17
            dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyCodFis)
            dcKeyCodAnag = New System.Data.DataColumn("KeyCodAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyCodAnag.MaxLength = 12
            dcKeyCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyCodAnag)
            dcCompilata = New System.Data.DataColumn("Compilata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompilata.MaxLength = 1
            MyBase.Columns.Add(dcCompilata)
            dcCompilata_IRAP = New System.Data.DataColumn("Compilata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompilata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcCompilata_IRAP)
            dcChiusa = New System.Data.DataColumn("Chiusa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiusa.MaxLength = 1
            MyBase.Columns.Add(dcChiusa)
            dcStampata = New System.Data.DataColumn("Stampata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStampata.MaxLength = 1
            MyBase.Columns.Add(dcStampata)
            dcStampata_IRAP = New System.Data.DataColumn("Stampata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStampata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcStampata_IRAP)
            dcScaricata = New System.Data.DataColumn("Scaricata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScaricata.MaxLength = 1
            dcScaricata.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcScaricata)
            dcScaricata_IRAP = New System.Data.DataColumn("Scaricata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScaricata_IRAP.MaxLength = 1
            dcScaricata_IRAP.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcScaricata_IRAP)
            dcInviata = New System.Data.DataColumn("Inviata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInviata.MaxLength = 1
            MyBase.Columns.Add(dcInviata)
            dcInviata_IRAP = New System.Data.DataColumn("Inviata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInviata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcInviata_IRAP)
            dcAccolta = New System.Data.DataColumn("Accolta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAccolta.MaxLength = 1
            MyBase.Columns.Add(dcAccolta)
            dcAccolta_IRAP = New System.Data.DataColumn("Accolta_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAccolta_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcAccolta_IRAP)
            dcScartata = New System.Data.DataColumn("Scartata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScartata.MaxLength = 1
            MyBase.Columns.Add(dcScartata)
            dcScartata_IRAP = New System.Data.DataColumn("Scartata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScartata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcScartata_IRAP)
            dcTipoDich = New System.Data.DataColumn("TipoDich", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoDich)
            dcTipoDich_IRAP = New System.Data.DataColumn("TipoDich_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoDich_IRAP)
            dcControllata = New System.Data.DataColumn("Controllata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcControllata.MaxLength = 1
            MyBase.Columns.Add(dcControllata)
            dcControllata_IRAP = New System.Data.DataColumn("Controllata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcControllata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcControllata_IRAP)
            dcStatoMessaggiRedd = New System.Data.DataColumn("StatoMessaggiRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoMessaggiRedd)
            dcStatoMessaggiIrap = New System.Data.DataColumn("StatoMessaggiIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoMessaggiIrap)
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            dcSys_ProcessId = New System.Data.DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_ProcessId)
            dcSys_UserNumber = New System.Data.DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_UserNumber)

            Me.Constraints.Add(New UniqueConstraint("Uqc750_173", New DataColumn() {dcKeyDic, dcScaricata, dcSys_ProcessId, dcSys_UserNumber}, True))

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

        Public ReadOnly Property KeyDicColumn() As System.Data.DataColumn
            Get
                Return dcKeyDic
            End Get
        End Property

        Public ReadOnly Property KeyRagSocColumn() As System.Data.DataColumn
            Get
                Return dcKeyRagSoc
            End Get
        End Property

        Public ReadOnly Property KeyCodFisColumn() As System.Data.DataColumn
            Get
                Return dcKeyCodFis
            End Get
        End Property

        Public ReadOnly Property KeyCodAnagColumn() As System.Data.DataColumn
            Get
                Return dcKeyCodAnag
            End Get
        End Property

        Public ReadOnly Property CompilataColumn() As System.Data.DataColumn
            Get
                Return dcCompilata
            End Get
        End Property

        Public ReadOnly Property Compilata_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcCompilata_IRAP
            End Get
        End Property

        Public ReadOnly Property ChiusaColumn() As System.Data.DataColumn
            Get
                Return dcChiusa
            End Get
        End Property

        Public ReadOnly Property StampataColumn() As System.Data.DataColumn
            Get
                Return dcStampata
            End Get
        End Property

        Public ReadOnly Property Stampata_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcStampata_IRAP
            End Get
        End Property

        Public ReadOnly Property ScaricataColumn() As System.Data.DataColumn
            Get
                Return dcScaricata
            End Get
        End Property

        Public ReadOnly Property Scaricata_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcScaricata_IRAP
            End Get
        End Property

        Public ReadOnly Property InviataColumn() As System.Data.DataColumn
            Get
                Return dcInviata
            End Get
        End Property

        Public ReadOnly Property Inviata_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcInviata_IRAP
            End Get
        End Property

        Public ReadOnly Property AccoltaColumn() As System.Data.DataColumn
            Get
                Return dcAccolta
            End Get
        End Property

        Public ReadOnly Property Accolta_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcAccolta_IRAP
            End Get
        End Property

        Public ReadOnly Property ScartataColumn() As System.Data.DataColumn
            Get
                Return dcScartata
            End Get
        End Property

        Public ReadOnly Property Scartata_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcScartata_IRAP
            End Get
        End Property

        Public ReadOnly Property TipoDichColumn() As System.Data.DataColumn
            Get
                Return dcTipoDich
            End Get
        End Property

        Public ReadOnly Property TipoDich_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcTipoDich_IRAP
            End Get
        End Property

        Public ReadOnly Property ControllataColumn() As System.Data.DataColumn
            Get
                Return dcControllata
            End Get
        End Property

        Public ReadOnly Property Controllata_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcControllata_IRAP
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiReddColumn() As System.Data.DataColumn
            Get
                Return dcStatoMessaggiRedd
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiIrapColumn() As System.Data.DataColumn
            Get
                Return dcStatoMessaggiIrap
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_ProcessIdColumn() As System.Data.DataColumn
            Get
                Return dcSys_ProcessId
            End Get
        End Property

        Public ReadOnly Property Sys_UserNumberColumn() As System.Data.DataColumn
            Get
                Return dcSys_UserNumber
            End Get
        End Property


        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_173Row
            Get
                Return CType(Rows(index), _750_173Row)
            End Get
        End Property

        Public Overrides Function Clone() As System.Data.DataTable
            Dim Dt As _750_173DataTable = CType(MyBase.Clone, _750_173DataTable)
            Dt.InitVars()
            Return Dt
        End Function

        Public Function New_750_173Row() As _750_173Row
            Return CType(NewRow, _750_173Row)
        End Function

        Public Sub Remove_750_173Row(ByVal row As _750_173Row)
            Rows.Remove(row)
        End Sub

        Public Sub Add_750_173Row(ByVal row As _750_173Row)
            Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_173Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_173Row)
        End Function

        Public Function FindByKey(ByVal KeyDic As String, ByVal Scaricata As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_173Row
            Return CType(Rows.Find(New Object() {KeyDic, Scaricata, Sys_ProcessId, Sys_UserNumber}), _750_173Row)
        End Function
    End Class

    <DebuggerStepThrough()> _
    Public Class _750_173Row
        Inherits DataRowBase

        Private dt750_173 As _750_173DataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            dt750_173 = CType(Me.Table, _750_173DataTable)

        End Sub
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.FLAGColumn), dt750_173.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.FLAGColumn), Value, dt750_173.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.DatVarColumn), dt750_173.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.DatVarColumn), Value, dt750_173.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.OraVarColumn), dt750_173.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.OraVarColumn), Value, dt750_173.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.FlagEditColumn), dt750_173.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.FlagEditColumn), Value, dt750_173.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property KeyDic() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.KeyDicColumn), dt750_173.KeyDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.KeyDicColumn), Value, dt750_173.KeyDicColumn.ColumnName)
            End Set
        End Property

        Public Property KeyRagSoc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.KeyRagSocColumn), dt750_173.KeyRagSocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.KeyRagSocColumn), Value, dt750_173.KeyRagSocColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.KeyCodFisColumn), dt750_173.KeyCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.KeyCodFisColumn), Value, dt750_173.KeyCodFisColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodAnag() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.KeyCodAnagColumn), dt750_173.KeyCodAnagColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.KeyCodAnagColumn), Value, dt750_173.KeyCodAnagColumn.ColumnName)
            End Set
        End Property

        Public Property Compilata() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.CompilataColumn), dt750_173.CompilataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.CompilataColumn), Value, dt750_173.CompilataColumn.ColumnName)
            End Set
        End Property

        Public Property Compilata_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.Compilata_IRAPColumn), dt750_173.Compilata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.Compilata_IRAPColumn), Value, dt750_173.Compilata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Chiusa() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.ChiusaColumn), dt750_173.ChiusaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.ChiusaColumn), Value, dt750_173.ChiusaColumn.ColumnName)
            End Set
        End Property

        Public Property Stampata() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.StampataColumn), dt750_173.StampataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.StampataColumn), Value, dt750_173.StampataColumn.ColumnName)
            End Set
        End Property

        Public Property Stampata_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.Stampata_IRAPColumn), dt750_173.Stampata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.Stampata_IRAPColumn), Value, dt750_173.Stampata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Scaricata() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.ScaricataColumn), dt750_173.ScaricataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.ScaricataColumn), Value, dt750_173.ScaricataColumn.ColumnName)
            End Set
        End Property

        Public Property Scaricata_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.Scaricata_IRAPColumn), dt750_173.Scaricata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.Scaricata_IRAPColumn), Value, dt750_173.Scaricata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Inviata() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.InviataColumn), dt750_173.InviataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.InviataColumn), Value, dt750_173.InviataColumn.ColumnName)
            End Set
        End Property

        Public Property Inviata_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.Inviata_IRAPColumn), dt750_173.Inviata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.Inviata_IRAPColumn), Value, dt750_173.Inviata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Accolta() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.AccoltaColumn), dt750_173.AccoltaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.AccoltaColumn), Value, dt750_173.AccoltaColumn.ColumnName)
            End Set
        End Property

        Public Property Accolta_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.Accolta_IRAPColumn), dt750_173.Accolta_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.Accolta_IRAPColumn), Value, dt750_173.Accolta_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Scartata() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.ScartataColumn), dt750_173.ScartataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.ScartataColumn), Value, dt750_173.ScartataColumn.ColumnName)
            End Set
        End Property

        Public Property Scartata_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.Scartata_IRAPColumn), dt750_173.Scartata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.Scartata_IRAPColumn), Value, dt750_173.Scartata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDich() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_173.TipoDichColumn), dt750_173.TipoDichColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(dt750_173.TipoDichColumn), Value, dt750_173.TipoDichColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDich_IRAP() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_173.TipoDich_IRAPColumn), dt750_173.TipoDich_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(dt750_173.TipoDich_IRAPColumn), Value, dt750_173.TipoDich_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Controllata() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.ControllataColumn), dt750_173.ControllataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.ControllataColumn), Value, dt750_173.ControllataColumn.ColumnName)
            End Set
        End Property

        Public Property Controllata_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_173.Controllata_IRAPColumn), dt750_173.Controllata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_173.Controllata_IRAPColumn), Value, dt750_173.Controllata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRedd() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_173.StatoMessaggiReddColumn), dt750_173.StatoMessaggiReddColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(dt750_173.StatoMessaggiReddColumn), Value, dt750_173.StatoMessaggiReddColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiIrap() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_173.StatoMessaggiIrapColumn), dt750_173.StatoMessaggiIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(dt750_173.StatoMessaggiIrapColumn), Value, dt750_173.StatoMessaggiIrapColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Int32
            Get
                Return MyBase.GetFieldInt(Me(dt750_173.Sys_IdentityColumn), dt750_173.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                SetField(Me(dt750_173.Sys_IdentityColumn), Value, dt750_173.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_ProcessId() As Int32
            Get
                Return MyBase.GetFieldInt(Me(dt750_173.Sys_ProcessIdColumn), dt750_173.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                SetField(Me(dt750_173.Sys_ProcessIdColumn), Value, dt750_173.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_UserNumber() As Int32
            Get
                Return MyBase.GetFieldInt(Me(dt750_173.Sys_UserNumberColumn), dt750_173.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                SetField(Me(dt750_173.Sys_UserNumberColumn), Value, dt750_173.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
