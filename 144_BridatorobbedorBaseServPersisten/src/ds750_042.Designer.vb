Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Collections
Imports System.Xml
Imports System.IO
Imports Bridator.Framework.Base.Serv_DefBase

<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_042
    Inherits DataSetBase

    Private dt750_042 As _750_042DataTable

    Public Sub New()
        InitClass()
        Exit Sub
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

        Dim Schema As String                        'schema del dataset
        Dim strSchemaDs As DataSet                  'appoggio x la lettura dello schema

        Schema = CStr(info.GetValue("XmlSchema", GetType(System.String)))
        If Not (Schema Is Nothing) Then
            strSchemaDs = New DataSet()
            strSchemaDs.ReadXmlSchema(New XmlTextReader(New StringReader(Schema)))
            If Not (strSchemaDs.Tables("750_042") Is Nothing) Then
                Tables.Add(New _750_042DataTable(strSchemaDs.Tables("750_042")))
            End If
            Me.DataSetName = strSchemaDs.DataSetName
            Me.EnforceConstraints = strSchemaDs.EnforceConstraints
            Me.Merge(strSchemaDs, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        Me.GetSerializationData(info, context)
        Exit Sub

    End Sub

    Friend Sub InitVars()
        dt750_042 = CType(Tables("750_042"), _750_042DataTable)
        If Not (dt750_042 Is Nothing) Then
            dt750_042.InitVars()
        End If

    End Sub

    Private Sub InitClass()
        DataSetName = "ds750_042"
        EnforceConstraints = True
        dt750_042 = New _750_042DataTable()
        Tables.Add(dt750_042)
        Exit Sub
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function


    'Return una tabella in base al tipo specificato
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

        Dim dbGetTabella As DataTable

        '---scandisco le tabelle del dataset
        For Each dbGetTabella In Me.Tables
            '---verifico se il tipo oggetto corrisponde a quello della tabella specificata
            If Object.Equals(dbGetTabella.GetType(), objtype) Then
                '---ritorno la tabella
                Return CType(dbGetTabella, DataTableBase)
            End If
        Next dbGetTabella
        '---non l'ho trovata, ritorno null
        Return Nothing

    End Function


#Region " "

    Public ReadOnly Property _750_042() As _750_042DataTable
        Get
            Return dt750_042
        End Get
    End Property

#End Region

    Public Overrides Function Clone() As DataSet

        Dim cln750_042 As ds750_042 = CType(MyBase.Clone, ds750_042)

        cln750_042.InitVars()       'reinizializza variabili pubbliche

        Return cln750_042

    End Function

    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_042DataTable
        Inherits DataTableBase
        Implements IEnumerable

        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_L As DataColumn
        Private dcL1Tipo As DataColumn
        Private dcL1Uti As DataColumn
        Private dcL1Redd As DataColumn
        Private dcL1BTipo As DataColumn
        Private dcL1BUti As DataColumn
        Private dcL1BRedd As DataColumn
        Private dcL1CTipo As DataColumn
        Private dcL1CUti As DataColumn
        Private dcL1CRedd As DataColumn
        Private dcL1DTipo As DataColumn
        Private dcL1DUti As DataColumn
        Private dcL1DRedd As DataColumn
        Private dcL1ETipo As DataColumn
        Private dcL1EUti As DataColumn
        Private dcL1ERedd As DataColumn
        Private dcL1FTipo As DataColumn
        Private dcL1FUti As DataColumn
        Private dcL1FRedd As DataColumn
        Private dcL1GTipo As DataColumn
        Private dcL1GUti As DataColumn
        Private dcL1GRedd As DataColumn
        Private dcL1HTipo As DataColumn
        Private dcL1HUti As DataColumn
        Private dcL1HRedd As DataColumn
        Private dcL1ITipo As DataColumn
        Private dcL1IUti As DataColumn
        Private dcL1IRedd As DataColumn
        Private dcL1JTipo As DataColumn
        Private dcL1JUti As DataColumn
        Private dcL1JRedd As DataColumn
        Private dcUtiliSocSem As DataColumn
        Private dcL2Tipo As DataColumn
        Private dcL2Redd As DataColumn
        Private dcL2Rit As DataColumn
        Private dcL2BTipo As DataColumn
        Private dcL2BRedd As DataColumn
        Private dcL2BRit As DataColumn
        Private dcL2CTipo As DataColumn
        Private dcL2CRedd As DataColumn
        Private dcL2CRit As DataColumn
        Private dcL2DTipo As DataColumn
        Private dcL2DRedd As DataColumn
        Private dcL2DRit As DataColumn
        Private dcL2ETipo As DataColumn
        Private dcL2ERedd As DataColumn
        Private dcL2ERit As DataColumn
        Private dcL2FTipo As DataColumn
        Private dcL2FRedd As DataColumn
        Private dcL2FRit As DataColumn
        Private dcL2GTipo As DataColumn
        Private dcL2GRedd As DataColumn
        Private dcL2GRit As DataColumn
        Private dcL2HTipo As DataColumn
        Private dcL2HRedd As DataColumn
        Private dcL2HRit As DataColumn
        Private dcL2ITipo As DataColumn
        Private dcL2IRedd As DataColumn
        Private dcL2IRit As DataColumn
        Private dcL2JTipo As DataColumn
        Private dcL2JRedd As DataColumn
        Private dcL2JRit As DataColumn
        Private dcL2KTipo As DataColumn
        Private dcL2KRedd As DataColumn
        Private dcL2KRit As DataColumn
        Private dcL3Redd As DataColumn
        Private dcL3Rit As DataColumn
        Private dcL4 As DataColumn
        Private dcL4_Spesa As DataColumn
        Private dcL5 As DataColumn
        Private dcL5_Spesa As DataColumn
        Private dcL6 As DataColumn
        Private dcL7_1A As DataColumn
        Private dcL7 As DataColumn
        Private dcL8 As DataColumn
        Private dcL8_Spesa As DataColumn
        Private dcL9 As DataColumn
        Private dcL9_Spesa As DataColumn
        Private dcL10 As DataColumn
        Private dcL10_Spesa As DataColumn
        Private dcL11 As DataColumn
        Private dcL11_Spesa As DataColumn
        Private dcL12 As DataColumn
        Private dcL13_Spesa As DataColumn
        Private dcL7_1A_DivSucc As DataColumn
        Private dcL7_1A_QuoSoc As DataColumn
        Private dcL7_1B_DivSucc As DataColumn
        Private dcL7_1B_QuoSoc As DataColumn
        Private dcL7_1B As DataColumn
        Private dcL5A As DataColumn
        Private dcL5A_Spesa As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        Friend Sub New()
            MyBase.New("750_042")
            InitClass()
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = CType(0, Short)
            Me.ProgramNs = "obbedor"
            Exit Sub
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = CType(0, Short)
            Me.ProgramNs = "obbedor"
            Exit Sub
        End Sub

        Friend Sub InitVars()
            dcFLAG = Columns("FLAG")
            dcDatVar = Columns("DatVar")
            dcOraVar = Columns("OraVar")
            dcFlagEdit = Columns("FlagEdit")
            dcChiavePadre = Columns("ChiavePadre")
            dcChiaveCustom = Columns("ChiaveCustom")
            dcCalc_L = Columns("Calc_L")
            dcL1Tipo = Columns("L1Tipo")
            dcL1Uti = Columns("L1Uti")
            dcL1Redd = Columns("L1Redd")
            dcL1BTipo = Columns("L1BTipo")
            dcL1BUti = Columns("L1BUti")
            dcL1BRedd = Columns("L1BRedd")
            dcL1CTipo = Columns("L1CTipo")
            dcL1CUti = Columns("L1CUti")
            dcL1CRedd = Columns("L1CRedd")
            dcL1DTipo = Columns("L1DTipo")
            dcL1DUti = Columns("L1DUti")
            dcL1DRedd = Columns("L1DRedd")
            dcL1ETipo = Columns("L1ETipo")
            dcL1EUti = Columns("L1EUti")
            dcL1ERedd = Columns("L1ERedd")
            dcL1FTipo = Columns("L1FTipo")
            dcL1FUti = Columns("L1FUti")
            dcL1FRedd = Columns("L1FRedd")
            dcL1GTipo = Columns("L1GTipo")
            dcL1GUti = Columns("L1GUti")
            dcL1GRedd = Columns("L1GRedd")
            dcL1HTipo = Columns("L1HTipo")
            dcL1HUti = Columns("L1HUti")
            dcL1HRedd = Columns("L1HRedd")
            dcL1ITipo = Columns("L1ITipo")
            dcL1IUti = Columns("L1IUti")
            dcL1IRedd = Columns("L1IRedd")
            dcL1JTipo = Columns("L1JTipo")
            dcL1JUti = Columns("L1JUti")
            dcL1JRedd = Columns("L1JRedd")
            dcUtiliSocSem = Columns("UtiliSocSem")
            dcL2Tipo = Columns("L2Tipo")
            dcL2Redd = Columns("L2Redd")
            dcL2Rit = Columns("L2Rit")
            dcL2BTipo = Columns("L2BTipo")
            dcL2BRedd = Columns("L2BRedd")
            dcL2BRit = Columns("L2BRit")
            dcL2CTipo = Columns("L2CTipo")
            dcL2CRedd = Columns("L2CRedd")
            dcL2CRit = Columns("L2CRit")
            dcL2DTipo = Columns("L2DTipo")
            dcL2DRedd = Columns("L2DRedd")
            dcL2DRit = Columns("L2DRit")
            dcL2ETipo = Columns("L2ETipo")
            dcL2ERedd = Columns("L2ERedd")
            dcL2ERit = Columns("L2ERit")
            dcL2FTipo = Columns("L2FTipo")
            dcL2FRedd = Columns("L2FRedd")
            dcL2FRit = Columns("L2FRit")
            dcL2GTipo = Columns("L2GTipo")
            dcL2GRedd = Columns("L2GRedd")
            dcL2GRit = Columns("L2GRit")
            dcL2HTipo = Columns("L2HTipo")
            dcL2HRedd = Columns("L2HRedd")
            dcL2HRit = Columns("L2HRit")
            dcL2ITipo = Columns("L2ITipo")
            dcL2IRedd = Columns("L2IRedd")
            dcL2IRit = Columns("L2IRit")
            dcL2JTipo = Columns("L2JTipo")
            dcL2JRedd = Columns("L2JRedd")
            dcL2JRit = Columns("L2JRit")
            dcL2KTipo = Columns("L2KTipo")
            dcL2KRedd = Columns("L2KRedd")
            dcL2KRit = Columns("L2KRit")
            dcL3Redd = Columns("L3Redd")
            dcL3Rit = Columns("L3Rit")
            dcL4 = Columns("L4")
            dcL4_Spesa = Columns("L4_Spesa")
            dcL5 = Columns("L5")
            dcL5_Spesa = Columns("L5_Spesa")
            dcL6 = Columns("L6")
            dcL7_1A = Columns("L7_1A")
            dcL7 = Columns("L7")
            dcL8 = Columns("L8")
            dcL8_Spesa = Columns("L8_Spesa")
            dcL9 = Columns("L9")
            dcL9_Spesa = Columns("L9_Spesa")
            dcL10 = Columns("L10")
            dcL10_Spesa = Columns("L10_Spesa")
            dcL11 = Columns("L11")
            dcL11_Spesa = Columns("L11_Spesa")
            dcL12 = Columns("L12")
            dcL13_Spesa = Columns("L13_Spesa")
            dcL7_1A_DivSucc = Columns("L7_1A_DivSucc")
            dcL7_1A_QuoSoc = Columns("L7_1A_QuoSoc")
            dcL7_1B_DivSucc = Columns("L7_1B_DivSucc")
            dcL7_1B_QuoSoc = Columns("L7_1B_QuoSoc")
            dcL7_1B = Columns("L7_1B")
            dcL5A = Columns("L5A")
            dcL5A_Spesa = Columns("L5A_Spesa")
            dcSys_NumArc = Columns("Sys_NumArc")
            dcSys_Identity = Columns("Sys_Identity")
            dcSys_NumDic = Columns("Sys_NumDic")
            Exit Sub
        End Sub

        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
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
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)
            dcCalc_L = New DataColumn("Calc_L", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalc_L)
            dcL1Tipo = New DataColumn("L1Tipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1Tipo)
            dcL1Uti = New DataColumn("L1Uti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1Uti)
            dcL1Redd = New DataColumn("L1Redd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1Redd)
            dcL1BTipo = New DataColumn("L1BTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1BTipo)
            dcL1BUti = New DataColumn("L1BUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1BUti)
            dcL1BRedd = New DataColumn("L1BRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1BRedd)
            dcL1CTipo = New DataColumn("L1CTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1CTipo)
            dcL1CUti = New DataColumn("L1CUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1CUti)
            dcL1CRedd = New DataColumn("L1CRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1CRedd)
            dcL1DTipo = New DataColumn("L1DTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1DTipo)
            dcL1DUti = New DataColumn("L1DUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1DUti)
            dcL1DRedd = New DataColumn("L1DRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1DRedd)
            dcL1ETipo = New DataColumn("L1ETipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1ETipo)
            dcL1EUti = New DataColumn("L1EUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1EUti)
            dcL1ERedd = New DataColumn("L1ERedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1ERedd)
            dcL1FTipo = New DataColumn("L1FTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1FTipo)
            dcL1FUti = New DataColumn("L1FUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1FUti)
            dcL1FRedd = New DataColumn("L1FRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1FRedd)
            dcL1GTipo = New DataColumn("L1GTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1GTipo)
            dcL1GUti = New DataColumn("L1GUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1GUti)
            dcL1GRedd = New DataColumn("L1GRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1GRedd)
            dcL1HTipo = New DataColumn("L1HTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1HTipo)
            dcL1HUti = New DataColumn("L1HUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1HUti)
            dcL1HRedd = New DataColumn("L1HRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1HRedd)
            dcL1ITipo = New DataColumn("L1ITipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1ITipo)
            dcL1IUti = New DataColumn("L1IUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1IUti)
            dcL1IRedd = New DataColumn("L1IRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1IRedd)
            dcL1JTipo = New DataColumn("L1JTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1JTipo)
            dcL1JUti = New DataColumn("L1JUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1JUti)
            dcL1JRedd = New DataColumn("L1JRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL1JRedd)
            dcUtiliSocSem = New DataColumn("UtiliSocSem", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcUtiliSocSem)
            dcL2Tipo = New DataColumn("L2Tipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2Tipo)
            dcL2Redd = New DataColumn("L2Redd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2Redd)
            dcL2Rit = New DataColumn("L2Rit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2Rit)
            dcL2BTipo = New DataColumn("L2BTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2BTipo)
            dcL2BRedd = New DataColumn("L2BRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2BRedd)
            dcL2BRit = New DataColumn("L2BRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2BRit)
            dcL2CTipo = New DataColumn("L2CTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2CTipo)
            dcL2CRedd = New DataColumn("L2CRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2CRedd)
            dcL2CRit = New DataColumn("L2CRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2CRit)
            dcL2DTipo = New DataColumn("L2DTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2DTipo)
            dcL2DRedd = New DataColumn("L2DRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2DRedd)
            dcL2DRit = New DataColumn("L2DRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2DRit)
            dcL2ETipo = New DataColumn("L2ETipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2ETipo)
            dcL2ERedd = New DataColumn("L2ERedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2ERedd)
            dcL2ERit = New DataColumn("L2ERit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2ERit)
            dcL2FTipo = New DataColumn("L2FTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2FTipo)
            dcL2FRedd = New DataColumn("L2FRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2FRedd)
            dcL2FRit = New DataColumn("L2FRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2FRit)
            dcL2GTipo = New DataColumn("L2GTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2GTipo)
            dcL2GRedd = New DataColumn("L2GRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2GRedd)
            dcL2GRit = New DataColumn("L2GRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2GRit)
            dcL2HTipo = New DataColumn("L2HTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2HTipo)
            dcL2HRedd = New DataColumn("L2HRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2HRedd)
            dcL2HRit = New DataColumn("L2HRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2HRit)
            dcL2ITipo = New DataColumn("L2ITipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2ITipo)
            dcL2IRedd = New DataColumn("L2IRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2IRedd)
            dcL2IRit = New DataColumn("L2IRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2IRit)
            dcL2JTipo = New DataColumn("L2JTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2JTipo)
            dcL2JRedd = New DataColumn("L2JRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2JRedd)
            dcL2JRit = New DataColumn("L2JRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2JRit)
            dcL2KTipo = New DataColumn("L2KTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2KTipo)
            dcL2KRedd = New DataColumn("L2KRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2KRedd)
            dcL2KRit = New DataColumn("L2KRit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL2KRit)
            dcL3Redd = New DataColumn("L3Redd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL3Redd)
            dcL3Rit = New DataColumn("L3Rit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL3Rit)
            dcL4 = New DataColumn("L4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL4)
            dcL4_Spesa = New DataColumn("L4_Spesa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL4_Spesa)
            dcL5 = New DataColumn("L5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL5)
            dcL5_Spesa = New DataColumn("L5_Spesa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL5_Spesa)
            dcL6 = New DataColumn("L6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL6)
            dcL7_1A = New DataColumn("L7_1A", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL7_1A)
            dcL7 = New DataColumn("L7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL7)
            dcL8 = New DataColumn("L8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL8)
            dcL8_Spesa = New DataColumn("L8_Spesa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL8_Spesa)
            dcL9 = New DataColumn("L9", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL9)
            dcL9_Spesa = New DataColumn("L9_Spesa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL9_Spesa)
            dcL10 = New DataColumn("L10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL10)
            dcL10_Spesa = New DataColumn("L10_Spesa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL10_Spesa)
            dcL11 = New DataColumn("L11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL11)
            dcL11_Spesa = New DataColumn("L11_Spesa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL11_Spesa)
            dcL12 = New DataColumn("L12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL12)
            dcL13_Spesa = New DataColumn("L13_Spesa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL13_Spesa)
            dcL7_1A_DivSucc = New DataColumn("L7_1A_DivSucc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL7_1A_DivSucc)
            dcL7_1A_QuoSoc = New DataColumn("L7_1A_QuoSoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL7_1A_QuoSoc)
            dcL7_1B_DivSucc = New DataColumn("L7_1B_DivSucc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL7_1B_DivSucc)
            dcL7_1B_QuoSoc = New DataColumn("L7_1B_QuoSoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL7_1B_QuoSoc)
            dcL7_1B = New DataColumn("L7_1B", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL7_1B)
            dcL5A = New DataColumn("L5A", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL5A)
            dcL5A_Spesa = New DataColumn("L5A_Spesa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcL5A_Spesa)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)
            Constraints.Add(New UniqueConstraint("Uqc750_042", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
            Exit Sub
        End Sub

#Region "Metodi per l'accesso diretto ai campi della tabella 750_042"

        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property Calc_LColumn() As DataColumn
            Get
                Return dcCalc_L
            End Get
        End Property

        Public ReadOnly Property L1TipoColumn() As DataColumn
            Get
                Return dcL1Tipo
            End Get
        End Property

        Public ReadOnly Property L1UtiColumn() As DataColumn
            Get
                Return dcL1Uti
            End Get
        End Property

        Public ReadOnly Property L1ReddColumn() As DataColumn
            Get
                Return dcL1Redd
            End Get
        End Property

        Public ReadOnly Property L1BTipoColumn() As DataColumn
            Get
                Return dcL1BTipo
            End Get
        End Property

        Public ReadOnly Property L1BUtiColumn() As DataColumn
            Get
                Return dcL1BUti
            End Get
        End Property

        Public ReadOnly Property L1BReddColumn() As DataColumn
            Get
                Return dcL1BRedd
            End Get
        End Property

        Public ReadOnly Property L1CTipoColumn() As DataColumn
            Get
                Return dcL1CTipo
            End Get
        End Property

        Public ReadOnly Property L1CUtiColumn() As DataColumn
            Get
                Return dcL1CUti
            End Get
        End Property

        Public ReadOnly Property L1CReddColumn() As DataColumn
            Get
                Return dcL1CRedd
            End Get
        End Property

        Public ReadOnly Property L1DTipoColumn() As DataColumn
            Get
                Return dcL1DTipo
            End Get
        End Property

        Public ReadOnly Property L1DUtiColumn() As DataColumn
            Get
                Return dcL1DUti
            End Get
        End Property

        Public ReadOnly Property L1DReddColumn() As DataColumn
            Get
                Return dcL1DRedd
            End Get
        End Property

        Public ReadOnly Property L1ETipoColumn() As DataColumn
            Get
                Return dcL1ETipo
            End Get
        End Property

        Public ReadOnly Property L1EUtiColumn() As DataColumn
            Get
                Return dcL1EUti
            End Get
        End Property

        Public ReadOnly Property L1EReddColumn() As DataColumn
            Get
                Return dcL1ERedd
            End Get
        End Property

        Public ReadOnly Property L1FTipoColumn() As DataColumn
            Get
                Return dcL1FTipo
            End Get
        End Property

        Public ReadOnly Property L1FUtiColumn() As DataColumn
            Get
                Return dcL1FUti
            End Get
        End Property

        Public ReadOnly Property L1FReddColumn() As DataColumn
            Get
                Return dcL1FRedd
            End Get
        End Property

        Public ReadOnly Property L1GTipoColumn() As DataColumn
            Get
                Return dcL1GTipo
            End Get
        End Property

        Public ReadOnly Property L1GUtiColumn() As DataColumn
            Get
                Return dcL1GUti
            End Get
        End Property

        Public ReadOnly Property L1GReddColumn() As DataColumn
            Get
                Return dcL1GRedd
            End Get
        End Property

        Public ReadOnly Property L1HTipoColumn() As DataColumn
            Get
                Return dcL1HTipo
            End Get
        End Property

        Public ReadOnly Property L1HUtiColumn() As DataColumn
            Get
                Return dcL1HUti
            End Get
        End Property

        Public ReadOnly Property L1HReddColumn() As DataColumn
            Get
                Return dcL1HRedd
            End Get
        End Property

        Public ReadOnly Property L1ITipoColumn() As DataColumn
            Get
                Return dcL1ITipo
            End Get
        End Property

        Public ReadOnly Property L1IUtiColumn() As DataColumn
            Get
                Return dcL1IUti
            End Get
        End Property

        Public ReadOnly Property L1IReddColumn() As DataColumn
            Get
                Return dcL1IRedd
            End Get
        End Property

        Public ReadOnly Property L1JTipoColumn() As DataColumn
            Get
                Return dcL1JTipo
            End Get
        End Property

        Public ReadOnly Property L1JUtiColumn() As DataColumn
            Get
                Return dcL1JUti
            End Get
        End Property

        Public ReadOnly Property L1JReddColumn() As DataColumn
            Get
                Return dcL1JRedd
            End Get
        End Property

        Public ReadOnly Property UtiliSocSemColumn() As DataColumn
            Get
                Return dcUtiliSocSem
            End Get
        End Property

        Public ReadOnly Property L2TipoColumn() As DataColumn
            Get
                Return dcL2Tipo
            End Get
        End Property

        Public ReadOnly Property L2ReddColumn() As DataColumn
            Get
                Return dcL2Redd
            End Get
        End Property

        Public ReadOnly Property L2RitColumn() As DataColumn
            Get
                Return dcL2Rit
            End Get
        End Property

        Public ReadOnly Property L2BTipoColumn() As DataColumn
            Get
                Return dcL2BTipo
            End Get
        End Property

        Public ReadOnly Property L2BReddColumn() As DataColumn
            Get
                Return dcL2BRedd
            End Get
        End Property

        Public ReadOnly Property L2BRitColumn() As DataColumn
            Get
                Return dcL2BRit
            End Get
        End Property

        Public ReadOnly Property L2CTipoColumn() As DataColumn
            Get
                Return dcL2CTipo
            End Get
        End Property

        Public ReadOnly Property L2CReddColumn() As DataColumn
            Get
                Return dcL2CRedd
            End Get
        End Property

        Public ReadOnly Property L2CRitColumn() As DataColumn
            Get
                Return dcL2CRit
            End Get
        End Property

        Public ReadOnly Property L2DTipoColumn() As DataColumn
            Get
                Return dcL2DTipo
            End Get
        End Property

        Public ReadOnly Property L2DReddColumn() As DataColumn
            Get
                Return dcL2DRedd
            End Get
        End Property

        Public ReadOnly Property L2DRitColumn() As DataColumn
            Get
                Return dcL2DRit
            End Get
        End Property

        Public ReadOnly Property L2ETipoColumn() As DataColumn
            Get
                Return dcL2ETipo
            End Get
        End Property

        Public ReadOnly Property L2EReddColumn() As DataColumn
            Get
                Return dcL2ERedd
            End Get
        End Property

        Public ReadOnly Property L2ERitColumn() As DataColumn
            Get
                Return dcL2ERit
            End Get
        End Property

        Public ReadOnly Property L2FTipoColumn() As DataColumn
            Get
                Return dcL2FTipo
            End Get
        End Property

        Public ReadOnly Property L2FReddColumn() As DataColumn
            Get
                Return dcL2FRedd
            End Get
        End Property

        Public ReadOnly Property L2FRitColumn() As DataColumn
            Get
                Return dcL2FRit
            End Get
        End Property

        Public ReadOnly Property L2GTipoColumn() As DataColumn
            Get
                Return dcL2GTipo
            End Get
        End Property

        Public ReadOnly Property L2GReddColumn() As DataColumn
            Get
                Return dcL2GRedd
            End Get
        End Property

        Public ReadOnly Property L2GRitColumn() As DataColumn
            Get
                Return dcL2GRit
            End Get
        End Property

        Public ReadOnly Property L2HTipoColumn() As DataColumn
            Get
                Return dcL2HTipo
            End Get
        End Property

        Public ReadOnly Property L2HReddColumn() As DataColumn
            Get
                Return dcL2HRedd
            End Get
        End Property

        Public ReadOnly Property L2HRitColumn() As DataColumn
            Get
                Return dcL2HRit
            End Get
        End Property

        Public ReadOnly Property L2ITipoColumn() As DataColumn
            Get
                Return dcL2ITipo
            End Get
        End Property

        Public ReadOnly Property L2IReddColumn() As DataColumn
            Get
                Return dcL2IRedd
            End Get
        End Property

        Public ReadOnly Property L2IRitColumn() As DataColumn
            Get
                Return dcL2IRit
            End Get
        End Property

        Public ReadOnly Property L2JTipoColumn() As DataColumn
            Get
                Return dcL2JTipo
            End Get
        End Property

        Public ReadOnly Property L2JReddColumn() As DataColumn
            Get
                Return dcL2JRedd
            End Get
        End Property

        Public ReadOnly Property L2JRitColumn() As DataColumn
            Get
                Return dcL2JRit
            End Get
        End Property

        Public ReadOnly Property L2KTipoColumn() As DataColumn
            Get
                Return dcL2KTipo
            End Get
        End Property

        Public ReadOnly Property L2KReddColumn() As DataColumn
            Get
                Return dcL2KRedd
            End Get
        End Property

        Public ReadOnly Property L2KRitColumn() As DataColumn
            Get
                Return dcL2KRit
            End Get
        End Property

        Public ReadOnly Property L3ReddColumn() As DataColumn
            Get
                Return dcL3Redd
            End Get
        End Property

        Public ReadOnly Property L3RitColumn() As DataColumn
            Get
                Return dcL3Rit
            End Get
        End Property

        Public ReadOnly Property L4Column() As DataColumn
            Get
                Return dcL4
            End Get
        End Property

        Public ReadOnly Property L4_SpesaColumn() As DataColumn
            Get
                Return dcL4_Spesa
            End Get
        End Property

        Public ReadOnly Property L5Column() As DataColumn
            Get
                Return dcL5
            End Get
        End Property

        Public ReadOnly Property L5_SpesaColumn() As DataColumn
            Get
                Return dcL5_Spesa
            End Get
        End Property

        Public ReadOnly Property L6Column() As DataColumn
            Get
                Return dcL6
            End Get
        End Property

        Public ReadOnly Property L7_1AColumn() As DataColumn
            Get
                Return dcL7_1A
            End Get
        End Property

        Public ReadOnly Property L7Column() As DataColumn
            Get
                Return dcL7
            End Get
        End Property

        Public ReadOnly Property L8Column() As DataColumn
            Get
                Return dcL8
            End Get
        End Property

        Public ReadOnly Property L8_SpesaColumn() As DataColumn
            Get
                Return dcL8_Spesa
            End Get
        End Property

        Public ReadOnly Property L9Column() As DataColumn
            Get
                Return dcL9
            End Get
        End Property

        Public ReadOnly Property L9_SpesaColumn() As DataColumn
            Get
                Return dcL9_Spesa
            End Get
        End Property

        Public ReadOnly Property L10Column() As DataColumn
            Get
                Return dcL10
            End Get
        End Property

        Public ReadOnly Property L10_SpesaColumn() As DataColumn
            Get
                Return dcL10_Spesa
            End Get
        End Property

        Public ReadOnly Property L11Column() As DataColumn
            Get
                Return dcL11
            End Get
        End Property

        Public ReadOnly Property L11_SpesaColumn() As DataColumn
            Get
                Return dcL11_Spesa
            End Get
        End Property

        Public ReadOnly Property L12Column() As DataColumn
            Get
                Return dcL12
            End Get
        End Property

        Public ReadOnly Property L13_SpesaColumn() As DataColumn
            Get
                Return dcL13_Spesa
            End Get
        End Property

        Public ReadOnly Property L7_1A_DivSuccColumn() As DataColumn
            Get
                Return dcL7_1A_DivSucc
            End Get
        End Property

        Public ReadOnly Property L7_1A_QuoSocColumn() As DataColumn
            Get
                Return dcL7_1A_QuoSoc
            End Get
        End Property

        Public ReadOnly Property L7_1B_DivSuccColumn() As DataColumn
            Get
                Return dcL7_1B_DivSucc
            End Get
        End Property

        Public ReadOnly Property L7_1B_QuoSocColumn() As DataColumn
            Get
                Return dcL7_1B_QuoSoc
            End Get
        End Property

        Public ReadOnly Property L7_1BColumn() As DataColumn
            Get
                Return dcL7_1B
            End Get
        End Property

        Public ReadOnly Property L5AColumn() As DataColumn
            Get
                Return dcL5A
            End Get
        End Property

        Public ReadOnly Property L5A_SpesaColumn() As DataColumn
            Get
                Return dcL5A_Spesa
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

#End Region

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_042Row
            Get
                Return CType(Rows(index), _750_042Row)
            End Get
        End Property

#Region "Dichiarazione del metodo Clone"
        Public Overrides Function Clone() As DataTable
            Dim cln750_042 As _750_042DataTable = CType(MyBase.Clone, _750_042DataTable)

            cln750_042.InitVars()

            Return cln750_042
        End Function
#End Region

#Region "Dichiarazione del metodo New_750_042Row"
        Public Function New_750_042Row() As _750_042Row
            Return CType(NewRow, _750_042Row)
        End Function
#End Region

#Region "Dichiarazione del metodo Remove_750_042Row"
        Public Sub Remove_750_042Row(ByVal row As _750_042Row)
            Rows.Remove(row)
        End Sub
#End Region

#Region "Dichiarazione del metodo Add_750_042Row"
        Public Sub Add_750_042Row(ByVal row As _750_042Row)
            Rows.Add(row)
        End Sub
#End Region

#Region "Dichiarazione del metodo GetEnumerator"
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Rows.GetEnumerator()
        End Function
#End Region

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_042Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_042Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_042Row
            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_042Row)
        End Function

    End Class

    '************************************************************************************
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_042Row
        Inherits DataRowBase

        Private dt750_042 As _750_042DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            dt750_042 = CType(Me.Table, _750_042DataTable)
            Exit Sub
        End Sub

#Region "Metodi per l'accesso diretto ai campi della tabella 750_042"

        Public Property FLAG() As String
            Get
                Dim DBNotation As Object = Me(dt750_042.FLAGColumn)
                FLAG = MyBase.GetFieldString(DBNotation, dt750_042.FLAGColumn.ColumnName)
                Me(dt750_042.FLAGColumn) = DBNotation
            End Get
            Set(ByVal Value As String)
                Dim DBNotation As Object = Me(dt750_042.FLAGColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.FLAGColumn.ColumnName)
                Me(dt750_042.FLAGColumn) = DBNotation
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim DBNotation As Object = Me(dt750_042.DatVarColumn)
                DatVar = MyBase.GetFieldString(DBNotation, dt750_042.DatVarColumn.ColumnName)
                Me(dt750_042.DatVarColumn) = DBNotation
            End Get
            Set(ByVal Value As String)
                Dim DBNotation As Object = Me(dt750_042.DatVarColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.DatVarColumn.ColumnName)
                Me(dt750_042.DatVarColumn) = DBNotation
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim DBNotation As Object = Me(dt750_042.OraVarColumn)
                OraVar = MyBase.GetFieldString(DBNotation, dt750_042.OraVarColumn.ColumnName)
                Me(dt750_042.OraVarColumn) = DBNotation
            End Get
            Set(ByVal Value As String)
                Dim DBNotation As Object = Me(dt750_042.OraVarColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.OraVarColumn.ColumnName)
                Me(dt750_042.OraVarColumn) = DBNotation
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim DBNotation As Object = Me(dt750_042.FlagEditColumn)
                FlagEdit = MyBase.GetFieldString(DBNotation, dt750_042.FlagEditColumn.ColumnName)
                Me(dt750_042.FlagEditColumn) = DBNotation
            End Get
            Set(ByVal Value As String)
                Dim DBNotation As Object = Me(dt750_042.FlagEditColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.FlagEditColumn.ColumnName)
                Me(dt750_042.FlagEditColumn) = DBNotation
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Dim DBNotation As Object = Me(dt750_042.ChiavePadreColumn)
                ChiavePadre = MyBase.GetFieldString(DBNotation, dt750_042.ChiavePadreColumn.ColumnName)
                Me(dt750_042.ChiavePadreColumn) = DBNotation
            End Get
            Set(ByVal Value As String)
                Dim DBNotation As Object = Me(dt750_042.ChiavePadreColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.ChiavePadreColumn.ColumnName)
                Me(dt750_042.ChiavePadreColumn) = DBNotation
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim DBNotation As Object = Me(dt750_042.ChiaveCustomColumn)
                ChiaveCustom = MyBase.GetFieldString(DBNotation, dt750_042.ChiaveCustomColumn.ColumnName)
                Me(dt750_042.ChiaveCustomColumn) = DBNotation
            End Get
            Set(ByVal Value As String)
                Dim DBNotation As Object = Me(dt750_042.ChiaveCustomColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.ChiaveCustomColumn.ColumnName)
                Me(dt750_042.ChiaveCustomColumn) = DBNotation
            End Set
        End Property

        Public Property Calc_L() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.Calc_LColumn)
                Calc_L = MyBase.GetFieldShort(DBNotation, dt750_042.Calc_LColumn.ColumnName)
                Me(dt750_042.Calc_LColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "Calc_L della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.Calc_LColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.Calc_LColumn.ColumnName)
                    Me(dt750_042.Calc_LColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1Tipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1TipoColumn)
                L1Tipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1TipoColumn.ColumnName)
                Me(dt750_042.L1TipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1Tipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1TipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1TipoColumn.ColumnName)
                    Me(dt750_042.L1TipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1Uti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1UtiColumn)
                L1Uti = MyBase.GetFieldlong(DBNotation, dt750_042.L1UtiColumn.ColumnName, False)
                Me(dt750_042.L1UtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1UtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1UtiColumn.ColumnName)
                Me(dt750_042.L1UtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1Uti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1UtiColumn)
                L1Uti = MyBase.GetFieldlong(DBNotation, dt750_042.L1UtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1UtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1Redd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1ReddColumn)
                L1Redd = MyBase.GetFieldlong(DBNotation, dt750_042.L1ReddColumn.ColumnName, False)
                Me(dt750_042.L1ReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1ReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1ReddColumn.ColumnName)
                Me(dt750_042.L1ReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1Redd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1ReddColumn)
                L1Redd = MyBase.GetFieldlong(DBNotation, dt750_042.L1ReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1ReddColumn) = DBNotation
            End Get
        End Property

        Public Property L1BTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1BTipoColumn)
                L1BTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1BTipoColumn.ColumnName)
                Me(dt750_042.L1BTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1BTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1BTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1BTipoColumn.ColumnName)
                    Me(dt750_042.L1BTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1BUti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1BUtiColumn)
                L1BUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1BUtiColumn.ColumnName, False)
                Me(dt750_042.L1BUtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1BUtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1BUtiColumn.ColumnName)
                Me(dt750_042.L1BUtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1BUti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1BUtiColumn)
                L1BUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1BUtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1BUtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1BRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1BReddColumn)
                L1BRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1BReddColumn.ColumnName, False)
                Me(dt750_042.L1BReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1BReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1BReddColumn.ColumnName)
                Me(dt750_042.L1BReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1BRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1BReddColumn)
                L1BRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1BReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1BReddColumn) = DBNotation
            End Get
        End Property

        Public Property L1CTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1CTipoColumn)
                L1CTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1CTipoColumn.ColumnName)
                Me(dt750_042.L1CTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1CTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1CTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1CTipoColumn.ColumnName)
                    Me(dt750_042.L1CTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1CUti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1CUtiColumn)
                L1CUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1CUtiColumn.ColumnName, False)
                Me(dt750_042.L1CUtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1CUtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1CUtiColumn.ColumnName)
                Me(dt750_042.L1CUtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1CUti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1CUtiColumn)
                L1CUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1CUtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1CUtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1CRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1CReddColumn)
                L1CRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1CReddColumn.ColumnName, False)
                Me(dt750_042.L1CReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1CReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1CReddColumn.ColumnName)
                Me(dt750_042.L1CReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1CRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1CReddColumn)
                L1CRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1CReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1CReddColumn) = DBNotation
            End Get
        End Property

        Public Property L1DTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1DTipoColumn)
                L1DTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1DTipoColumn.ColumnName)
                Me(dt750_042.L1DTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1DTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1DTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1DTipoColumn.ColumnName)
                    Me(dt750_042.L1DTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1DUti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1DUtiColumn)
                L1DUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1DUtiColumn.ColumnName, False)
                Me(dt750_042.L1DUtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1DUtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1DUtiColumn.ColumnName)
                Me(dt750_042.L1DUtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1DUti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1DUtiColumn)
                L1DUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1DUtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1DUtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1DRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1DReddColumn)
                L1DRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1DReddColumn.ColumnName, False)
                Me(dt750_042.L1DReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1DReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1DReddColumn.ColumnName)
                Me(dt750_042.L1DReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1DRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1DReddColumn)
                L1DRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1DReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1DReddColumn) = DBNotation
            End Get
        End Property

        Public Property L1ETipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1ETipoColumn)
                L1ETipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1ETipoColumn.ColumnName)
                Me(dt750_042.L1ETipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1ETipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1ETipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1ETipoColumn.ColumnName)
                    Me(dt750_042.L1ETipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1EUti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1EUtiColumn)
                L1EUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1EUtiColumn.ColumnName, False)
                Me(dt750_042.L1EUtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1EUtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1EUtiColumn.ColumnName)
                Me(dt750_042.L1EUtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1EUti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1EUtiColumn)
                L1EUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1EUtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1EUtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1ERedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1EReddColumn)
                L1ERedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1EReddColumn.ColumnName, False)
                Me(dt750_042.L1EReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1EReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1EReddColumn.ColumnName)
                Me(dt750_042.L1EReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1ERedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1EReddColumn)
                L1ERedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1EReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1EReddColumn) = DBNotation
            End Get
        End Property

        Public Property L1FTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1FTipoColumn)
                L1FTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1FTipoColumn.ColumnName)
                Me(dt750_042.L1FTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1FTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1FTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1FTipoColumn.ColumnName)
                    Me(dt750_042.L1FTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1FUti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1FUtiColumn)
                L1FUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1FUtiColumn.ColumnName, False)
                Me(dt750_042.L1FUtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1FUtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1FUtiColumn.ColumnName)
                Me(dt750_042.L1FUtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1FUti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1FUtiColumn)
                L1FUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1FUtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1FUtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1FRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1FReddColumn)
                L1FRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1FReddColumn.ColumnName, False)
                Me(dt750_042.L1FReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1FReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1FReddColumn.ColumnName)
                Me(dt750_042.L1FReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1FRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1FReddColumn)
                L1FRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1FReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1FReddColumn) = DBNotation
            End Get
        End Property

        Public Property L1GTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1GTipoColumn)
                L1GTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1GTipoColumn.ColumnName)
                Me(dt750_042.L1GTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1GTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1GTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1GTipoColumn.ColumnName)
                    Me(dt750_042.L1GTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1GUti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1GUtiColumn)
                L1GUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1GUtiColumn.ColumnName, False)
                Me(dt750_042.L1GUtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1GUtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1GUtiColumn.ColumnName)
                Me(dt750_042.L1GUtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1GUti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1GUtiColumn)
                L1GUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1GUtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1GUtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1GRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1GReddColumn)
                L1GRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1GReddColumn.ColumnName, False)
                Me(dt750_042.L1GReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1GReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1GReddColumn.ColumnName)
                Me(dt750_042.L1GReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1GRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1GReddColumn)
                L1GRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1GReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1GReddColumn) = DBNotation
            End Get
        End Property

        Public Property L1HTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1HTipoColumn)
                L1HTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1HTipoColumn.ColumnName)
                Me(dt750_042.L1HTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1HTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1HTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1HTipoColumn.ColumnName)
                    Me(dt750_042.L1HTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1HUti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1HUtiColumn)
                L1HUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1HUtiColumn.ColumnName, False)
                Me(dt750_042.L1HUtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1HUtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1HUtiColumn.ColumnName)
                Me(dt750_042.L1HUtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1HUti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1HUtiColumn)
                L1HUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1HUtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1HUtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1HRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1HReddColumn)
                L1HRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1HReddColumn.ColumnName, False)
                Me(dt750_042.L1HReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1HReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1HReddColumn.ColumnName)
                Me(dt750_042.L1HReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1HRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1HReddColumn)
                L1HRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1HReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1HReddColumn) = DBNotation
            End Get
        End Property

        Public Property L1ITipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1ITipoColumn)
                L1ITipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1ITipoColumn.ColumnName)
                Me(dt750_042.L1ITipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1ITipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1ITipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1ITipoColumn.ColumnName)
                    Me(dt750_042.L1ITipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1IUti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1IUtiColumn)
                L1IUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1IUtiColumn.ColumnName, False)
                Me(dt750_042.L1IUtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1IUtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1IUtiColumn.ColumnName)
                Me(dt750_042.L1IUtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1IUti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1IUtiColumn)
                L1IUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1IUtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1IUtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1IRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1IReddColumn)
                L1IRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1IReddColumn.ColumnName, False)
                Me(dt750_042.L1IReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1IReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1IReddColumn.ColumnName)
                Me(dt750_042.L1IReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1IRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1IReddColumn)
                L1IRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1IReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1IReddColumn) = DBNotation
            End Get
        End Property

        Public Property L1JTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L1JTipoColumn)
                L1JTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L1JTipoColumn.ColumnName)
                Me(dt750_042.L1JTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L1JTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L1JTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L1JTipoColumn.ColumnName)
                    Me(dt750_042.L1JTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L1JUti() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1JUtiColumn)
                L1JUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1JUtiColumn.ColumnName, False)
                Me(dt750_042.L1JUtiColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1JUtiColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1JUtiColumn.ColumnName)
                Me(dt750_042.L1JUtiColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1JUti(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1JUtiColumn)
                L1JUti = MyBase.GetFieldlong(DBNotation, dt750_042.L1JUtiColumn.ColumnName, bolNegative)
                Me(dt750_042.L1JUtiColumn) = DBNotation
            End Get
        End Property

        Public Property L1JRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1JReddColumn)
                L1JRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1JReddColumn.ColumnName, False)
                Me(dt750_042.L1JReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L1JReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L1JReddColumn.ColumnName)
                Me(dt750_042.L1JReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L1JRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L1JReddColumn)
                L1JRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L1JReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L1JReddColumn) = DBNotation
            End Get
        End Property

        Public Property UtiliSocSem() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.UtiliSocSemColumn)
                UtiliSocSem = MyBase.GetFieldlong(DBNotation, dt750_042.UtiliSocSemColumn.ColumnName, False)
                Me(dt750_042.UtiliSocSemColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.UtiliSocSemColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.UtiliSocSemColumn.ColumnName)
                Me(dt750_042.UtiliSocSemColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property UtiliSocSem(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.UtiliSocSemColumn)
                UtiliSocSem = MyBase.GetFieldlong(DBNotation, dt750_042.UtiliSocSemColumn.ColumnName, bolNegative)
                Me(dt750_042.UtiliSocSemColumn) = DBNotation
            End Get
        End Property

        Public Property L2Tipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2TipoColumn)
                L2Tipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2TipoColumn.ColumnName)
                Me(dt750_042.L2TipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2Tipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2TipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2TipoColumn.ColumnName)
                    Me(dt750_042.L2TipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2Redd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2ReddColumn)
                L2Redd = MyBase.GetFieldlong(DBNotation, dt750_042.L2ReddColumn.ColumnName, False)
                Me(dt750_042.L2ReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2ReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2ReddColumn.ColumnName)
                Me(dt750_042.L2ReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2Redd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2ReddColumn)
                L2Redd = MyBase.GetFieldlong(DBNotation, dt750_042.L2ReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2ReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2Rit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2RitColumn)
                L2Rit = MyBase.GetFieldlong(DBNotation, dt750_042.L2RitColumn.ColumnName, False)
                Me(dt750_042.L2RitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2RitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2RitColumn.ColumnName)
                Me(dt750_042.L2RitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2Rit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2RitColumn)
                L2Rit = MyBase.GetFieldlong(DBNotation, dt750_042.L2RitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2RitColumn) = DBNotation
            End Get
        End Property

        Public Property L2BTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2BTipoColumn)
                L2BTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2BTipoColumn.ColumnName)
                Me(dt750_042.L2BTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2BTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2BTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2BTipoColumn.ColumnName)
                    Me(dt750_042.L2BTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2BRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2BReddColumn)
                L2BRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2BReddColumn.ColumnName, False)
                Me(dt750_042.L2BReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2BReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2BReddColumn.ColumnName)
                Me(dt750_042.L2BReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2BRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2BReddColumn)
                L2BRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2BReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2BReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2BRit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2BRitColumn)
                L2BRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2BRitColumn.ColumnName, False)
                Me(dt750_042.L2BRitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2BRitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2BRitColumn.ColumnName)
                Me(dt750_042.L2BRitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2BRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2BRitColumn)
                L2BRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2BRitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2BRitColumn) = DBNotation
            End Get
        End Property

        Public Property L2CTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2CTipoColumn)
                L2CTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2CTipoColumn.ColumnName)
                Me(dt750_042.L2CTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2CTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2CTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2CTipoColumn.ColumnName)
                    Me(dt750_042.L2CTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2CRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2CReddColumn)
                L2CRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2CReddColumn.ColumnName, False)
                Me(dt750_042.L2CReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2CReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2CReddColumn.ColumnName)
                Me(dt750_042.L2CReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2CRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2CReddColumn)
                L2CRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2CReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2CReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2CRit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2CRitColumn)
                L2CRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2CRitColumn.ColumnName, False)
                Me(dt750_042.L2CRitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2CRitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2CRitColumn.ColumnName)
                Me(dt750_042.L2CRitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2CRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2CRitColumn)
                L2CRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2CRitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2CRitColumn) = DBNotation
            End Get
        End Property

        Public Property L2DTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2DTipoColumn)
                L2DTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2DTipoColumn.ColumnName)
                Me(dt750_042.L2DTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2DTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2DTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2DTipoColumn.ColumnName)
                    Me(dt750_042.L2DTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2DRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2DReddColumn)
                L2DRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2DReddColumn.ColumnName, False)
                Me(dt750_042.L2DReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2DReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2DReddColumn.ColumnName)
                Me(dt750_042.L2DReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2DRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2DReddColumn)
                L2DRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2DReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2DReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2DRit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2DRitColumn)
                L2DRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2DRitColumn.ColumnName, False)
                Me(dt750_042.L2DRitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2DRitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2DRitColumn.ColumnName)
                Me(dt750_042.L2DRitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2DRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2DRitColumn)
                L2DRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2DRitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2DRitColumn) = DBNotation
            End Get
        End Property

        Public Property L2ETipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2ETipoColumn)
                L2ETipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2ETipoColumn.ColumnName)
                Me(dt750_042.L2ETipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2ETipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2ETipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2ETipoColumn.ColumnName)
                    Me(dt750_042.L2ETipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2ERedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2EReddColumn)
                L2ERedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2EReddColumn.ColumnName, False)
                Me(dt750_042.L2EReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2EReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2EReddColumn.ColumnName)
                Me(dt750_042.L2EReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2ERedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2EReddColumn)
                L2ERedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2EReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2EReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2ERit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2ERitColumn)
                L2ERit = MyBase.GetFieldlong(DBNotation, dt750_042.L2ERitColumn.ColumnName, False)
                Me(dt750_042.L2ERitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2ERitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2ERitColumn.ColumnName)
                Me(dt750_042.L2ERitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2ERit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2ERitColumn)
                L2ERit = MyBase.GetFieldlong(DBNotation, dt750_042.L2ERitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2ERitColumn) = DBNotation
            End Get
        End Property

        Public Property L2FTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2FTipoColumn)
                L2FTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2FTipoColumn.ColumnName)
                Me(dt750_042.L2FTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2FTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2FTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2FTipoColumn.ColumnName)
                    Me(dt750_042.L2FTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2FRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2FReddColumn)
                L2FRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2FReddColumn.ColumnName, False)
                Me(dt750_042.L2FReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2FReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2FReddColumn.ColumnName)
                Me(dt750_042.L2FReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2FRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2FReddColumn)
                L2FRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2FReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2FReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2FRit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2FRitColumn)
                L2FRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2FRitColumn.ColumnName, False)
                Me(dt750_042.L2FRitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2FRitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2FRitColumn.ColumnName)
                Me(dt750_042.L2FRitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2FRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2FRitColumn)
                L2FRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2FRitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2FRitColumn) = DBNotation
            End Get
        End Property

        Public Property L2GTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2GTipoColumn)
                L2GTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2GTipoColumn.ColumnName)
                Me(dt750_042.L2GTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2GTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2GTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2GTipoColumn.ColumnName)
                    Me(dt750_042.L2GTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2GRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2GReddColumn)
                L2GRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2GReddColumn.ColumnName, False)
                Me(dt750_042.L2GReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2GReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2GReddColumn.ColumnName)
                Me(dt750_042.L2GReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2GRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2GReddColumn)
                L2GRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2GReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2GReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2GRit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2GRitColumn)
                L2GRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2GRitColumn.ColumnName, False)
                Me(dt750_042.L2GRitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2GRitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2GRitColumn.ColumnName)
                Me(dt750_042.L2GRitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2GRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2GRitColumn)
                L2GRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2GRitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2GRitColumn) = DBNotation
            End Get
        End Property

        Public Property L2HTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2HTipoColumn)
                L2HTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2HTipoColumn.ColumnName)
                Me(dt750_042.L2HTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2HTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2HTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2HTipoColumn.ColumnName)
                    Me(dt750_042.L2HTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2HRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2HReddColumn)
                L2HRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2HReddColumn.ColumnName, False)
                Me(dt750_042.L2HReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2HReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2HReddColumn.ColumnName)
                Me(dt750_042.L2HReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2HRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2HReddColumn)
                L2HRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2HReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2HReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2HRit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2HRitColumn)
                L2HRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2HRitColumn.ColumnName, False)
                Me(dt750_042.L2HRitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2HRitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2HRitColumn.ColumnName)
                Me(dt750_042.L2HRitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2HRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2HRitColumn)
                L2HRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2HRitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2HRitColumn) = DBNotation
            End Get
        End Property

        Public Property L2ITipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2ITipoColumn)
                L2ITipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2ITipoColumn.ColumnName)
                Me(dt750_042.L2ITipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2ITipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2ITipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2ITipoColumn.ColumnName)
                    Me(dt750_042.L2ITipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2IRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2IReddColumn)
                L2IRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2IReddColumn.ColumnName, False)
                Me(dt750_042.L2IReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2IReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2IReddColumn.ColumnName)
                Me(dt750_042.L2IReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2IRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2IReddColumn)
                L2IRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2IReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2IReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2IRit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2IRitColumn)
                L2IRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2IRitColumn.ColumnName, False)
                Me(dt750_042.L2IRitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2IRitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2IRitColumn.ColumnName)
                Me(dt750_042.L2IRitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2IRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2IRitColumn)
                L2IRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2IRitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2IRitColumn) = DBNotation
            End Get
        End Property

        Public Property L2JTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2JTipoColumn)
                L2JTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2JTipoColumn.ColumnName)
                Me(dt750_042.L2JTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2JTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2JTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2JTipoColumn.ColumnName)
                    Me(dt750_042.L2JTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2JRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2JReddColumn)
                L2JRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2JReddColumn.ColumnName, False)
                Me(dt750_042.L2JReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2JReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2JReddColumn.ColumnName)
                Me(dt750_042.L2JReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2JRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2JReddColumn)
                L2JRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2JReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2JReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2JRit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2JRitColumn)
                L2JRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2JRitColumn.ColumnName, False)
                Me(dt750_042.L2JRitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2JRitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2JRitColumn.ColumnName)
                Me(dt750_042.L2JRitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2JRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2JRitColumn)
                L2JRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2JRitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2JRitColumn) = DBNotation
            End Get
        End Property

        Public Property L2KTipo() As Short
            Get
                Dim DBNotation As Object = Me(dt750_042.L2KTipoColumn)
                L2KTipo = MyBase.GetFieldShort(DBNotation, dt750_042.L2KTipoColumn.ColumnName)
                Me(dt750_042.L2KTipoColumn) = DBNotation
            End Get
            Set(ByVal Value As Short)
                ' ***Controllo sul campo (e' un combo box)***
                If "0|1|2|3|4|5|6|7|8|9|10|11".Contains(Value.ToString) = False Then
                    MsgBox("Il valore " & Value.ToString & " non e' un valore ammesso nel combo associato alla colonna " & _
                           "L2KTipo della tabella 750_042")
                Else
                    Dim DBNotation As Object = Me(dt750_042.L2KTipoColumn)
                    MyBase.SetField(DBNotation, Value, dt750_042.L2KTipoColumn.ColumnName)
                    Me(dt750_042.L2KTipoColumn) = DBNotation
                End If
            End Set
        End Property

        Public Property L2KRedd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2KReddColumn)
                L2KRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2KReddColumn.ColumnName, False)
                Me(dt750_042.L2KReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2KReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2KReddColumn.ColumnName)
                Me(dt750_042.L2KReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2KRedd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2KReddColumn)
                L2KRedd = MyBase.GetFieldlong(DBNotation, dt750_042.L2KReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L2KReddColumn) = DBNotation
            End Get
        End Property

        Public Property L2KRit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2KRitColumn)
                L2KRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2KRitColumn.ColumnName, False)
                Me(dt750_042.L2KRitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L2KRitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L2KRitColumn.ColumnName)
                Me(dt750_042.L2KRitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L2KRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L2KRitColumn)
                L2KRit = MyBase.GetFieldlong(DBNotation, dt750_042.L2KRitColumn.ColumnName, bolNegative)
                Me(dt750_042.L2KRitColumn) = DBNotation
            End Get
        End Property

        Public Property L3Redd() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L3ReddColumn)
                L3Redd = MyBase.GetFieldlong(DBNotation, dt750_042.L3ReddColumn.ColumnName, False)
                Me(dt750_042.L3ReddColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L3ReddColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L3ReddColumn.ColumnName)
                Me(dt750_042.L3ReddColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L3Redd(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L3ReddColumn)
                L3Redd = MyBase.GetFieldlong(DBNotation, dt750_042.L3ReddColumn.ColumnName, bolNegative)
                Me(dt750_042.L3ReddColumn) = DBNotation
            End Get
        End Property

        Public Property L3Rit() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L3RitColumn)
                L3Rit = MyBase.GetFieldlong(DBNotation, dt750_042.L3RitColumn.ColumnName, False)
                Me(dt750_042.L3RitColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L3RitColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L3RitColumn.ColumnName)
                Me(dt750_042.L3RitColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L3Rit(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L3RitColumn)
                L3Rit = MyBase.GetFieldlong(DBNotation, dt750_042.L3RitColumn.ColumnName, bolNegative)
                Me(dt750_042.L3RitColumn) = DBNotation
            End Get
        End Property

        Public Property L4() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L4Column)
                L4 = MyBase.GetFieldlong(DBNotation, dt750_042.L4Column.ColumnName, False)
                Me(dt750_042.L4Column) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L4Column)
                MyBase.SetField(DBNotation, Value, dt750_042.L4Column.ColumnName)
                Me(dt750_042.L4Column) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L4(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L4Column)
                L4 = MyBase.GetFieldlong(DBNotation, dt750_042.L4Column.ColumnName, bolNegative)
                Me(dt750_042.L4Column) = DBNotation
            End Get
        End Property

        Public Property L4_Spesa() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L4_SpesaColumn)
                L4_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L4_SpesaColumn.ColumnName, False)
                Me(dt750_042.L4_SpesaColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L4_SpesaColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L4_SpesaColumn.ColumnName)
                Me(dt750_042.L4_SpesaColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L4_Spesa(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L4_SpesaColumn)
                L4_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L4_SpesaColumn.ColumnName, bolNegative)
                Me(dt750_042.L4_SpesaColumn) = DBNotation
            End Get
        End Property

        Public Property L5() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L5Column)
                L5 = MyBase.GetFieldlong(DBNotation, dt750_042.L5Column.ColumnName, False)
                Me(dt750_042.L5Column) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L5Column)
                MyBase.SetField(DBNotation, Value, dt750_042.L5Column.ColumnName)
                Me(dt750_042.L5Column) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L5(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L5Column)
                L5 = MyBase.GetFieldlong(DBNotation, dt750_042.L5Column.ColumnName, bolNegative)
                Me(dt750_042.L5Column) = DBNotation
            End Get
        End Property

        Public Property L5_Spesa() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L5_SpesaColumn)
                L5_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L5_SpesaColumn.ColumnName, False)
                Me(dt750_042.L5_SpesaColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L5_SpesaColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L5_SpesaColumn.ColumnName)
                Me(dt750_042.L5_SpesaColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L5_Spesa(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L5_SpesaColumn)
                L5_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L5_SpesaColumn.ColumnName, bolNegative)
                Me(dt750_042.L5_SpesaColumn) = DBNotation
            End Get
        End Property

        Public Property L6() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L6Column)
                L6 = MyBase.GetFieldlong(DBNotation, dt750_042.L6Column.ColumnName, False)
                Me(dt750_042.L6Column) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L6Column)
                MyBase.SetField(DBNotation, Value, dt750_042.L6Column.ColumnName)
                Me(dt750_042.L6Column) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L6(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L6Column)
                L6 = MyBase.GetFieldlong(DBNotation, dt750_042.L6Column.ColumnName, bolNegative)
                Me(dt750_042.L6Column) = DBNotation
            End Get
        End Property

        Public Property L7_1A() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1AColumn)
                L7_1A = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1AColumn.ColumnName, False)
                Me(dt750_042.L7_1AColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L7_1AColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L7_1AColumn.ColumnName)
                Me(dt750_042.L7_1AColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L7_1A(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1AColumn)
                L7_1A = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1AColumn.ColumnName, bolNegative)
                Me(dt750_042.L7_1AColumn) = DBNotation
            End Get
        End Property

        Public Property L7() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7Column)
                L7 = MyBase.GetFieldlong(DBNotation, dt750_042.L7Column.ColumnName, False)
                Me(dt750_042.L7Column) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L7Column)
                MyBase.SetField(DBNotation, Value, dt750_042.L7Column.ColumnName)
                Me(dt750_042.L7Column) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L7(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7Column)
                L7 = MyBase.GetFieldlong(DBNotation, dt750_042.L7Column.ColumnName, bolNegative)
                Me(dt750_042.L7Column) = DBNotation
            End Get
        End Property

        Public Property L8() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L8Column)
                L8 = MyBase.GetFieldlong(DBNotation, dt750_042.L8Column.ColumnName, False)
                Me(dt750_042.L8Column) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L8Column)
                MyBase.SetField(DBNotation, Value, dt750_042.L8Column.ColumnName)
                Me(dt750_042.L8Column) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L8(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L8Column)
                L8 = MyBase.GetFieldlong(DBNotation, dt750_042.L8Column.ColumnName, bolNegative)
                Me(dt750_042.L8Column) = DBNotation
            End Get
        End Property

        Public Property L8_Spesa() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L8_SpesaColumn)
                L8_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L8_SpesaColumn.ColumnName, False)
                Me(dt750_042.L8_SpesaColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L8_SpesaColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L8_SpesaColumn.ColumnName)
                Me(dt750_042.L8_SpesaColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L8_Spesa(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L8_SpesaColumn)
                L8_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L8_SpesaColumn.ColumnName, bolNegative)
                Me(dt750_042.L8_SpesaColumn) = DBNotation
            End Get
        End Property

        Public Property L9() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L9Column)
                L9 = MyBase.GetFieldlong(DBNotation, dt750_042.L9Column.ColumnName, False)
                Me(dt750_042.L9Column) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L9Column)
                MyBase.SetField(DBNotation, Value, dt750_042.L9Column.ColumnName)
                Me(dt750_042.L9Column) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L9(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L9Column)
                L9 = MyBase.GetFieldlong(DBNotation, dt750_042.L9Column.ColumnName, bolNegative)
                Me(dt750_042.L9Column) = DBNotation
            End Get
        End Property

        Public Property L9_Spesa() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L9_SpesaColumn)
                L9_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L9_SpesaColumn.ColumnName, False)
                Me(dt750_042.L9_SpesaColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L9_SpesaColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L9_SpesaColumn.ColumnName)
                Me(dt750_042.L9_SpesaColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L9_Spesa(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L9_SpesaColumn)
                L9_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L9_SpesaColumn.ColumnName, bolNegative)
                Me(dt750_042.L9_SpesaColumn) = DBNotation
            End Get
        End Property

        Public Property L10() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L10Column)
                L10 = MyBase.GetFieldlong(DBNotation, dt750_042.L10Column.ColumnName, False)
                Me(dt750_042.L10Column) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L10Column)
                MyBase.SetField(DBNotation, Value, dt750_042.L10Column.ColumnName)
                Me(dt750_042.L10Column) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L10(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L10Column)
                L10 = MyBase.GetFieldlong(DBNotation, dt750_042.L10Column.ColumnName, bolNegative)
                Me(dt750_042.L10Column) = DBNotation
            End Get
        End Property

        Public Property L10_Spesa() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L10_SpesaColumn)
                L10_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L10_SpesaColumn.ColumnName, False)
                Me(dt750_042.L10_SpesaColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L10_SpesaColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L10_SpesaColumn.ColumnName)
                Me(dt750_042.L10_SpesaColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L10_Spesa(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L10_SpesaColumn)
                L10_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L10_SpesaColumn.ColumnName, bolNegative)
                Me(dt750_042.L10_SpesaColumn) = DBNotation
            End Get
        End Property

        Public Property L11() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L11Column)
                L11 = MyBase.GetFieldlong(DBNotation, dt750_042.L11Column.ColumnName, False)
                Me(dt750_042.L11Column) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L11Column)
                MyBase.SetField(DBNotation, Value, dt750_042.L11Column.ColumnName)
                Me(dt750_042.L11Column) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L11(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L11Column)
                L11 = MyBase.GetFieldlong(DBNotation, dt750_042.L11Column.ColumnName, bolNegative)
                Me(dt750_042.L11Column) = DBNotation
            End Get
        End Property

        Public Property L11_Spesa() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L11_SpesaColumn)
                L11_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L11_SpesaColumn.ColumnName, False)
                Me(dt750_042.L11_SpesaColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L11_SpesaColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L11_SpesaColumn.ColumnName)
                Me(dt750_042.L11_SpesaColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L11_Spesa(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L11_SpesaColumn)
                L11_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L11_SpesaColumn.ColumnName, bolNegative)
                Me(dt750_042.L11_SpesaColumn) = DBNotation
            End Get
        End Property

        Public Property L12() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L12Column)
                L12 = MyBase.GetFieldlong(DBNotation, dt750_042.L12Column.ColumnName, False)
                Me(dt750_042.L12Column) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L12Column)
                MyBase.SetField(DBNotation, Value, dt750_042.L12Column.ColumnName)
                Me(dt750_042.L12Column) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L12(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L12Column)
                L12 = MyBase.GetFieldlong(DBNotation, dt750_042.L12Column.ColumnName, bolNegative)
                Me(dt750_042.L12Column) = DBNotation
            End Get
        End Property

        Public Property L13_Spesa() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L13_SpesaColumn)
                L13_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L13_SpesaColumn.ColumnName, False)
                Me(dt750_042.L13_SpesaColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L13_SpesaColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L13_SpesaColumn.ColumnName)
                Me(dt750_042.L13_SpesaColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L13_Spesa(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L13_SpesaColumn)
                L13_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L13_SpesaColumn.ColumnName, bolNegative)
                Me(dt750_042.L13_SpesaColumn) = DBNotation
            End Get
        End Property

        Public Property L7_1A_DivSucc() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1A_DivSuccColumn)
                L7_1A_DivSucc = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1A_DivSuccColumn.ColumnName, False)
                Me(dt750_042.L7_1A_DivSuccColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L7_1A_DivSuccColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L7_1A_DivSuccColumn.ColumnName)
                Me(dt750_042.L7_1A_DivSuccColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L7_1A_DivSucc(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1A_DivSuccColumn)
                L7_1A_DivSucc = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1A_DivSuccColumn.ColumnName, bolNegative)
                Me(dt750_042.L7_1A_DivSuccColumn) = DBNotation
            End Get
        End Property

        Public Property L7_1A_QuoSoc() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1A_QuoSocColumn)
                L7_1A_QuoSoc = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1A_QuoSocColumn.ColumnName, False)
                Me(dt750_042.L7_1A_QuoSocColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L7_1A_QuoSocColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L7_1A_QuoSocColumn.ColumnName)
                Me(dt750_042.L7_1A_QuoSocColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L7_1A_QuoSoc(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1A_QuoSocColumn)
                L7_1A_QuoSoc = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1A_QuoSocColumn.ColumnName, bolNegative)
                Me(dt750_042.L7_1A_QuoSocColumn) = DBNotation
            End Get
        End Property

        Public Property L7_1B_DivSucc() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1B_DivSuccColumn)
                L7_1B_DivSucc = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1B_DivSuccColumn.ColumnName, False)
                Me(dt750_042.L7_1B_DivSuccColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L7_1B_DivSuccColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L7_1B_DivSuccColumn.ColumnName)
                Me(dt750_042.L7_1B_DivSuccColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L7_1B_DivSucc(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1B_DivSuccColumn)
                L7_1B_DivSucc = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1B_DivSuccColumn.ColumnName, bolNegative)
                Me(dt750_042.L7_1B_DivSuccColumn) = DBNotation
            End Get
        End Property

        Public Property L7_1B_QuoSoc() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1B_QuoSocColumn)
                L7_1B_QuoSoc = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1B_QuoSocColumn.ColumnName, False)
                Me(dt750_042.L7_1B_QuoSocColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L7_1B_QuoSocColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L7_1B_QuoSocColumn.ColumnName)
                Me(dt750_042.L7_1B_QuoSocColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L7_1B_QuoSoc(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1B_QuoSocColumn)
                L7_1B_QuoSoc = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1B_QuoSocColumn.ColumnName, bolNegative)
                Me(dt750_042.L7_1B_QuoSocColumn) = DBNotation
            End Get
        End Property

        Public Property L7_1B() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1BColumn)
                L7_1B = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1BColumn.ColumnName, False)
                Me(dt750_042.L7_1BColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L7_1BColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L7_1BColumn.ColumnName)
                Me(dt750_042.L7_1BColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L7_1B(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L7_1BColumn)
                L7_1B = MyBase.GetFieldlong(DBNotation, dt750_042.L7_1BColumn.ColumnName, bolNegative)
                Me(dt750_042.L7_1BColumn) = DBNotation
            End Get
        End Property

        Public Property L5A() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L5AColumn)
                L5A = MyBase.GetFieldlong(DBNotation, dt750_042.L5AColumn.ColumnName, False)
                Me(dt750_042.L5AColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L5AColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L5AColumn.ColumnName)
                Me(dt750_042.L5AColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L5A(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L5AColumn)
                L5A = MyBase.GetFieldlong(DBNotation, dt750_042.L5AColumn.ColumnName, bolNegative)
                Me(dt750_042.L5AColumn) = DBNotation
            End Get
        End Property

        Public Property L5A_Spesa() As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L5A_SpesaColumn)
                L5A_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L5A_SpesaColumn.ColumnName, False)
                Me(dt750_042.L5A_SpesaColumn) = DBNotation
            End Get
            Set(ByVal Value As Long)
                Dim DBNotation As Object = Me(dt750_042.L5A_SpesaColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.L5A_SpesaColumn.ColumnName)
                Me(dt750_042.L5A_SpesaColumn) = DBNotation
            End Set
        End Property

        Public ReadOnly Property L5A_Spesa(ByVal bolNegative As Boolean) As Long
            Get
                Dim DBNotation As Object = Me(dt750_042.L5A_SpesaColumn)
                L5A_Spesa = MyBase.GetFieldlong(DBNotation, dt750_042.L5A_SpesaColumn.ColumnName, bolNegative)
                Me(dt750_042.L5A_SpesaColumn) = DBNotation
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Dim DBNotation As Object = Me(dt750_042.Sys_NumArcColumn)
                Sys_NumArc = MyBase.GetFieldString(DBNotation, dt750_042.Sys_NumArcColumn.ColumnName)
                Me(dt750_042.Sys_NumArcColumn) = DBNotation
            End Get
            Set(ByVal Value As String)
                Dim DBNotation As Object = Me(dt750_042.Sys_NumArcColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.Sys_NumArcColumn.ColumnName)
                Me(dt750_042.Sys_NumArcColumn) = DBNotation
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Dim DBNotation As Object = Me(dt750_042.Sys_IdentityColumn)
                Sys_Identity = MyBase.GetFieldInt(DBNotation, dt750_042.Sys_IdentityColumn.ColumnName)
                Me(dt750_042.Sys_IdentityColumn) = DBNotation
            End Get
            Set(ByVal Value As Integer)
                Dim DBNotation As Object = Me(dt750_042.Sys_IdentityColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.Sys_IdentityColumn.ColumnName)
                Me(dt750_042.Sys_IdentityColumn) = DBNotation
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Dim DBNotation As Object = Me(dt750_042.Sys_NumDicColumn)
                Sys_NumDic = MyBase.GetFieldInt(DBNotation, dt750_042.Sys_NumDicColumn.ColumnName)
                Me(dt750_042.Sys_NumDicColumn) = DBNotation
            End Get
            Set(ByVal Value As Integer)
                Dim DBNotation As Object = Me(dt750_042.Sys_NumDicColumn)
                MyBase.SetField(DBNotation, Value, dt750_042.Sys_NumDicColumn.ColumnName)
                Me(dt750_042.Sys_NumDicColumn) = DBNotation
            End Set
        End Property

#End Region

    End Class
    ' *************************************************************************************

End Class
