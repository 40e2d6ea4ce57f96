Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class dsTmpTraSP
    Inherits DataSetBase


    ''' <summary>
    ''' Typed references to the member tables. They are set by InitClass or InitVars and can be
    ''' Nothing after deserializing a schema that lacks a table.
    ''' </summary>
    Private dtX801Anagra As X801AnagraDataTable
    Private dtX802RF As X802RFDataTable
    Private dtX803RG As X803RGDataTable
    Private dtX804RE As X804REDataTable
    Private dtX805IP As X805IPDataTable
    Private dtX808AC As X808ACDataTable
    Private dtX809ACFor As X809ACForDataTable
    Private dtX810EC As X810ECDataTable
    Private dtX813RN As X813RNDataTable
    Private dtX814ACC As X814ACCDataTable
    Private dtX815RD As X815RDDataTable
    Private dtX816IS As X816ISDataTable
    Private dtX817RX As X817RXDataTable
    Private dtX818IRAP As X818IRAPDataTable


    ''' <summary>
    ''' Default construction creates the complete schema with no rows.
    ''' </summary>
    Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Restores from serialized form. When a schema string is present, the typed tables are rebuilt
    ''' from it, then the serialized data is loaded. When it is Nothing, the full default set of
    ''' tables is built instead. GetValue throws if the "XmlSchema" entry is absent altogether, so
    ''' the entry must exist even when bridator value is Nothing.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = info.GetValue("XmlSchema", GetType(String))
        If Not strSchema Is Nothing Then
            Dim ds As New DataSet
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' A table missing from the schema is skipped rather than recreated. Bridator field stays
            ' Nothing after InitVars, so the matching property returns Nothing to callers.
            If Not ds.Tables("X801Anagra") Is Nothing Then
                Tables.Add(New X801AnagraDataTable(ds.Tables("X801Anagra")))
            End If
            If Not ds.Tables("X802RF") Is Nothing Then
                Tables.Add(New X802RFDataTable(ds.Tables("X802RF")))
            End If
            If Not ds.Tables("X803RG") Is Nothing Then
                Tables.Add(New X803RGDataTable(ds.Tables("X803RG")))
            End If
            If Not ds.Tables("X804RE") Is Nothing Then
                Tables.Add(New X804REDataTable(ds.Tables("X804RE")))
            End If
            If Not ds.Tables("X805IP") Is Nothing Then
                Tables.Add(New X805IPDataTable(ds.Tables("X805IP")))
            End If
            If Not ds.Tables("X808AC") Is Nothing Then
                Tables.Add(New X808ACDataTable(ds.Tables("X808AC")))
            End If
            If Not ds.Tables("X809ACFor") Is Nothing Then
                Tables.Add(New X809ACForDataTable(ds.Tables("X809ACFor")))
            End If
            If Not ds.Tables("X810EC") Is Nothing Then
                Tables.Add(New X810ECDataTable(ds.Tables("X810EC")))
            End If
            If Not ds.Tables("X813RN") Is Nothing Then
                Tables.Add(New X813RNDataTable(ds.Tables("X813RN")))
            End If
            If Not ds.Tables("X814ACC") Is Nothing Then
                Tables.Add(New X814ACCDataTable(ds.Tables("X814ACC")))
            End If
            If Not ds.Tables("X815RD") Is Nothing Then
                Tables.Add(New X815RDDataTable(ds.Tables("X815RD")))
            End If
            If Not ds.Tables("X816IS") Is Nothing Then
                Tables.Add(New X816ISDataTable(ds.Tables("X816IS")))
            End If
            If Not ds.Tables("X817RX") Is Nothing Then
                Tables.Add(New X817RXDataTable(ds.Tables("X817RX")))
            End If
            If Not ds.Tables("X818IRAP") Is Nothing Then
                Tables.Add(New X818IRAPDataTable(ds.Tables("X818IRAP")))
            End If
            ' The name and constraint setting come from the serialized schema, not the defaults in
            ' InitClass. A stream with constraints off stays off.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add copies the columns and constraints into the typed
            ' tables added above. This works only because those tables were added first under the
            ' same names. Otherwise Merge would create plain DataTables, and InitVars would fail
            ' to cast them.
            Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must follow the Merge, because the typed tables only get their columns from
            ' it. Before that, every column field would bind to Nothing.
            InitVars()
        Else
            InitClass()
        End If
        ' Runs on both paths and must stay last, since the serialized content can only load into
        ' tables that already exist.
        GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds every typed field to the table of the same name now in Tables, and each table to bridator
    ''' columns. Call it after any step that replaces or fills tables outside InitClass:
    ''' deserialization and Clone. A name with no table leaves the field Nothing. A same-named table
    ''' that is not of the typed class makes CType throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.dtX801Anagra = CType(Me.Tables("X801Anagra"), X801AnagraDataTable)
        If Not Me.dtX801Anagra Is Nothing Then
            Me.dtX801Anagra.InitVars()
        End If
        Me.dtX802RF = CType(Me.Tables("X802RF"), X802RFDataTable)
        If Not Me.dtX802RF Is Nothing Then
            Me.dtX802RF.InitVars()
        End If
        Me.dtX803RG = CType(Me.Tables("X803RG"), X803RGDataTable)
        If Not Me.dtX803RG Is Nothing Then
            Me.dtX803RG.InitVars()
        End If
        Me.dtX804RE = CType(Me.Tables("X804RE"), X804REDataTable)
        If Not Me.dtX804RE Is Nothing Then
            Me.dtX804RE.InitVars()
        End If
        Me.dtX805IP = CType(Me.Tables("X805IP"), X805IPDataTable)
        If Not Me.dtX805IP Is Nothing Then
            Me.dtX805IP.InitVars()
        End If
        Me.dtX808AC = CType(Me.Tables("X808AC"), X808ACDataTable)
        If Not Me.dtX808AC Is Nothing Then
            Me.dtX808AC.InitVars()
        End If
        Me.dtX809ACFor = CType(Me.Tables("X809ACFor"), X809ACForDataTable)
        If Not Me.dtX809ACFor Is Nothing Then
            Me.dtX809ACFor.InitVars()
        End If
        Me.dtX810EC = CType(Me.Tables("X810EC"), X810ECDataTable)
        If Not Me.dtX810EC Is Nothing Then
            Me.dtX810EC.InitVars()
        End If
        Me.dtX813RN = CType(Me.Tables("X813RN"), X813RNDataTable)
        If Not Me.dtX813RN Is Nothing Then
            Me.dtX813RN.InitVars()
        End If
        Me.dtX814ACC = CType(Me.Tables("X814ACC"), X814ACCDataTable)
        If Not Me.dtX814ACC Is Nothing Then
            Me.dtX814ACC.InitVars()
        End If
        Me.dtX815RD = CType(Me.Tables("X815RD"), X815RDDataTable)
        If Not Me.dtX815RD Is Nothing Then
            Me.dtX815RD.InitVars()
        End If
        Me.dtX816IS = CType(Me.Tables("X816IS"), X816ISDataTable)
        If Not Me.dtX816IS Is Nothing Then
            Me.dtX816IS.InitVars()
        End If
        Me.dtX817RX = CType(Me.Tables("X817RX"), X817RXDataTable)
        If Not Me.dtX817RX Is Nothing Then
            Me.dtX817RX.InitVars()
        End If
        Me.dtX818IRAP = CType(Me.Tables("X818IRAP"), X818IRAPDataTable)
        If Not Me.dtX818IRAP Is Nothing Then
            Me.dtX818IRAP.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Builds the fourteen empty typed tables for a fresh instance. The order of the Tables.Add
    ''' calls fixes each table's index in Tables and the order GetTabellaByType searches.
    ''' Constraints are on by default.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "dsTmpTraSP"
        Me.EnforceConstraints = True
        Me.dtX801Anagra = New X801AnagraDataTable()
        Tables.Add(Me.dtX801Anagra)
        Me.dtX802RF = New X802RFDataTable()
        Tables.Add(Me.dtX802RF)
        Me.dtX803RG = New X803RGDataTable()
        Tables.Add(Me.dtX803RG)
        Me.dtX804RE = New X804REDataTable()
        Tables.Add(Me.dtX804RE)
        Me.dtX805IP = New X805IPDataTable()
        Tables.Add(Me.dtX805IP)
        Me.dtX808AC = New X808ACDataTable()
        Tables.Add(Me.dtX808AC)
        Me.dtX809ACFor = New X809ACForDataTable()
        Tables.Add(Me.dtX809ACFor)
        Me.dtX810EC = New X810ECDataTable()
        Tables.Add(Me.dtX810EC)
        Me.dtX813RN = New X813RNDataTable()
        Tables.Add(Me.dtX813RN)
        Me.dtX814ACC = New X814ACCDataTable()
        Tables.Add(Me.dtX814ACC)
        Me.dtX815RD = New X815RDDataTable()
        Tables.Add(Me.dtX815RD)
        Me.dtX816IS = New X816ISDataTable()
        Tables.Add(Me.dtX816IS)
        Me.dtX817RX = New X817RXDataTable()
        Tables.Add(Me.dtX817RX)
        Me.dtX818IRAP = New X818IRAPDataTable()
        Tables.Add(Me.dtX818IRAP)
    End Sub

    ''' <summary>
    ''' Returns False so the designer-style serialization of the Tables collection is skipped. The
    ''' class recreates bridator own tables in bridator constructors.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Relations are likewise not persisted through this path. None are created here.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Matches only the exact runtime type, so a table of a derived type is not found by bridator base
    ''' type. The first match in Tables order wins, and Nothing comes back when no table has that
    ''' type.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim currTable As DataTable
        For Each currTable In Me.Tables
            If Object.Equals(currTable.GetType(), objtype) Then
                Return currTable
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns Nothing when the table was absent from a deserialized schema. The same holds for the
    ''' other table properties.
    ''' </summary>
    Public ReadOnly Property X801Anagra() As X801AnagraDataTable
        Get
            Return Me.dtX801Anagra
        End Get
    End Property

    Public ReadOnly Property X802RF() As X802RFDataTable
        Get
            Return Me.dtX802RF
        End Get
    End Property

    Public ReadOnly Property X803RG() As X803RGDataTable
        Get
            Return Me.dtX803RG
        End Get
    End Property

    Public ReadOnly Property X804RE() As X804REDataTable
        Get
            Return Me.dtX804RE
        End Get
    End Property

    Public ReadOnly Property X805IP() As X805IPDataTable
        Get
            Return Me.dtX805IP
        End Get
    End Property

    Public ReadOnly Property X808AC() As X808ACDataTable
        Get
            Return Me.dtX808AC
        End Get
    End Property

    Public ReadOnly Property X809ACFor() As X809ACForDataTable
        Get
            Return Me.dtX809ACFor
        End Get
    End Property

    Public ReadOnly Property X810EC() As X810ECDataTable
        Get
            Return Me.dtX810EC
        End Get
    End Property

    Public ReadOnly Property X813RN() As X813RNDataTable
        Get
            Return Me.dtX813RN
        End Get
    End Property

    Public ReadOnly Property X814ACC() As X814ACCDataTable
        Get
            Return Me.dtX814ACC
        End Get
    End Property

    Public ReadOnly Property X815RD() As X815RDDataTable
        Get
            Return Me.dtX815RD
        End Get
    End Property

    Public ReadOnly Property X816IS() As X816ISDataTable
        Get
            Return Me.dtX816IS
        End Get
    End Property

    Public ReadOnly Property X817RX() As X817RXDataTable
        Get
            Return Me.dtX817RX
        End Get
    End Property

    Public ReadOnly Property X818IRAP() As X818IRAPDataTable
        Get
            Return Me.dtX818IRAP
        End Get
    End Property

    Public Overloads Overrides Function Clone() As System.Data.DataSet
        ' The base Clone copies the schema into a new dsTmpTraSP without going through InitClass.
        ' InitVars is needed so the clone's typed fields point at bridator own tables and not at
        ' Nothing.
        Dim clonedObject As dsTmpTraSP = CType(MyBase.Clone, dsTmpTraSP)
        clonedObject.InitVars()
        Return clonedObject
    End Function

    ''' <summary>
    ''' Each of these returns a constant string, so every call yields the same text. Code that
    ''' matches on these names depends on the exact spelling.
    ''' </summary>
    Public ReadOnly Property RetExtPropTipoCampoOrg() As String
        Get
            Return "ExtTipoCampoOrg"
        End Get
    End Property
    Public ReadOnly Property RetExtPropLenCampoOrg() As String
        Get
            Return "ExtLenCampoOrg"
        End Get
    End Property
    Public ReadOnly Property RetExtPropLenDec() As String
        Get
            Return "ExtLenDec"
        End Get
    End Property
    Public ReadOnly Property RetExtPropTipoValidita() As String
        Get
            Return "ExtTipoValidita"
        End Get
    End Property
    Public ReadOnly Property RetExtPropDescrizioneOrg() As String
        Get
            Return "ExtDescrizioneOrg"
        End Get
    End Property

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X801AnagraDataTable
        Inherits DataTableBase
        Implements IEnumerable


        ''' <summary>
        ''' Column references for X801Anagra. They are filled by InitVars through a lookup by name,
        ''' which leaves a field Nothing when that column is not in the table.
        ''' </summary>
        Private dcX801_DB7502024TCO As DataColumn
        Private dcX801_FLAG As DataColumn
        Private dcX801_Chiave As DataColumn
        Private dcX801_CodFis As DataColumn
        Private dcX801_SubIns As DataColumn
        Private dcX801_IniPer As DataColumn
        Private dcX801_FinPer As DataColumn
        Private dcX801_Simulazione As DataColumn
        Private dcX801_TipoDich As DataColumn
        Private dcX801_CodAnaEvol As DataColumn
        Private dcX801_Denom1 As DataColumn
        Private dcX801_Denom2 As DataColumn
        Private dcX801_Filler01 As DataColumn
        Private dcX801_Filler02 As DataColumn
        Private dcX801_Filler03 As DataColumn
        Private dcX801_Filler04 As DataColumn
        Private dcX801_ParIva As DataColumn
        Private dcX801_EMail As DataColumn
        Private dcX801_MMLeg As DataColumn
        Private dcX801_AALeg As DataColumn
        Private dcX801_CodComLeg As DataColumn
        Private dcX801_ComLeg As DataColumn
        Private dcX801_ProLeg As DataColumn
        Private dcX801_CapLeg As DataColumn
        Private dcX801_IndLeg As DataColumn
        Private dcX801_MMFis As DataColumn
        Private dcX801_AAFis As DataColumn
        Private dcX801_CodComFis As DataColumn
        Private dcX801_ComFis As DataColumn
        Private dcX801_ProFis As DataColumn
        Private dcX801_CapFis As DataColumn
        Private dcX801_IndFis As DataColumn
        Private dcX801_CodReg_Irap As DataColumn
        Private dcX801_StatoPost As DataColumn
        Private dcX801_Stato As DataColumn
        Private dcX801_Natura As DataColumn
        Private dcX801_Situaz As DataColumn
        Private dcX801_FiscFus As DataColumn
        Private dcX801_DatEffGiu As DataColumn
        Private dcX801_EveNat As DataColumn
        Private dcX801_GrandiContr As DataColumn
        Private dcX801_CanoneRAI As DataColumn
        Private dcX801_RipCodif As DataColumn
        Private dcX801_Codif As DataColumn
        Private dcX801_DesAt As DataColumn
        Private dcX801_CodFisR As DataColumn
        Private dcX801_CognomeR As DataColumn
        Private dcX801_NomeR As DataColumn
        Private dcX801_SessoR As DataColumn
        Private dcX801_DatNasR As DataColumn
        Private dcX801_CodComNasR As DataColumn
        Private dcX801_ComNasR As DataColumn
        Private dcX801_ProNasR As DataColumn
        Private dcX801_CodCarR As DataColumn
        Private dcX801_DatCarR As DataColumn
        Private dcX801_VarResR As DataColumn
        Private dcX801_Filler05 As DataColumn
        Private dcX801_Filler06 As DataColumn
        Private dcX801_CodFisSocDic_IRAP As DataColumn
        Private dcX801_RipDatiIrap As DataColumn
        Private dcX801_DatIniProc_IRAP As DataColumn
        Private dcX801_DatFinProc_IRAP As DataColumn
        Private dcX801_NoTerm_IRAP As DataColumn
        Private dcX801_IntErroriCont As DataColumn
        Private dcX801_IntErroriContIRAP As DataColumn
        Private dcX801_TelefonoS As DataColumn
        Private dcX801_Fax As DataColumn
        Private dcX801_TelefonoR As DataColumn

        ''' <summary>
        ''' Used by the data set's own InitClass. This builds the table with bridator columns under the
        ''' fixed name "X801Anagra".
        ''' </summary>
        Friend Sub New()
            MyBase.New("X801Anagra")
            InitClass()
            ' Set after InitClass so these base values do not depend on what InitClass does.
            MyBase.NomeDatabase = ""
            MyBase.OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' Used only when restoring from a schema. Only the source table's name is taken, and no
        ''' columns are copied here. The columns arrive later through the data set's Merge, followed
        ''' by InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = ""
            MyBase.OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' Looks up every column by bridator exact name. Renaming a column in the schema without
        ''' changing the string here leaves that field Nothing.
        ''' </summary>
        Friend Sub InitVars()

            Me.dcX801_DB7502024TCO = MyBase.Columns("X801_DB7502024TCO")
            Me.dcX801_FLAG = MyBase.Columns("X801_FLAG")
            Me.dcX801_Chiave = MyBase.Columns("X801_Chiave")
            Me.dcX801_CodFis = MyBase.Columns("X801_CodFis")
            Me.dcX801_SubIns = MyBase.Columns("X801_SubIns")
            Me.dcX801_IniPer = MyBase.Columns("X801_IniPer")
            Me.dcX801_FinPer = MyBase.Columns("X801_FinPer")
            Me.dcX801_Simulazione = MyBase.Columns("X801_Simulazione")
            Me.dcX801_TipoDich = MyBase.Columns("X801_TipoDich")
            Me.dcX801_CodAnaEvol = MyBase.Columns("X801_CodAnaEvol")
            Me.dcX801_Denom1 = MyBase.Columns("X801_Denom1")
            Me.dcX801_Denom2 = MyBase.Columns("X801_Denom2")
            Me.dcX801_Filler01 = MyBase.Columns("X801_Filler01")
            Me.dcX801_Filler02 = MyBase.Columns("X801_Filler02")
            Me.dcX801_Filler03 = MyBase.Columns("X801_Filler03")
            Me.dcX801_Filler04 = MyBase.Columns("X801_Filler04")
            Me.dcX801_ParIva = MyBase.Columns("X801_ParIva")
            Me.dcX801_EMail = MyBase.Columns("X801_EMail")
            Me.dcX801_MMLeg = MyBase.Columns("X801_MMLeg")
            Me.dcX801_AALeg = MyBase.Columns("X801_AALeg")
            Me.dcX801_CodComLeg = MyBase.Columns("X801_CodComLeg")
            Me.dcX801_ComLeg = MyBase.Columns("X801_ComLeg")
            Me.dcX801_ProLeg = MyBase.Columns("X801_ProLeg")
            Me.dcX801_CapLeg = MyBase.Columns("X801_CapLeg")
            Me.dcX801_IndLeg = MyBase.Columns("X801_IndLeg")
            Me.dcX801_MMFis = MyBase.Columns("X801_MMFis")
            Me.dcX801_AAFis = MyBase.Columns("X801_AAFis")
            Me.dcX801_CodComFis = MyBase.Columns("X801_CodComFis")
            Me.dcX801_ComFis = MyBase.Columns("X801_ComFis")
            Me.dcX801_ProFis = MyBase.Columns("X801_ProFis")
            Me.dcX801_CapFis = MyBase.Columns("X801_CapFis")
            Me.dcX801_IndFis = MyBase.Columns("X801_IndFis")
            Me.dcX801_CodReg_Irap = MyBase.Columns("X801_CodReg_Irap")
            Me.dcX801_StatoPost = MyBase.Columns("X801_StatoPost")
            Me.dcX801_Stato = MyBase.Columns("X801_Stato")
            Me.dcX801_Natura = MyBase.Columns("X801_Natura")
            Me.dcX801_Situaz = MyBase.Columns("X801_Situaz")
            Me.dcX801_FiscFus = MyBase.Columns("X801_FiscFus")
            Me.dcX801_DatEffGiu = MyBase.Columns("X801_DatEffGiu")
            Me.dcX801_EveNat = MyBase.Columns("X801_EveNat")
            Me.dcX801_GrandiContr = MyBase.Columns("X801_GrandiContr")
            Me.dcX801_CanoneRAI = MyBase.Columns("X801_CanoneRAI")
            Me.dcX801_RipCodif = MyBase.Columns("X801_RipCodif")
            Me.dcX801_Codif = MyBase.Columns("X801_Codif")
            Me.dcX801_DesAt = MyBase.Columns("X801_DesAt")
            Me.dcX801_CodFisR = MyBase.Columns("X801_CodFisR")
            Me.dcX801_CognomeR = MyBase.Columns("X801_CognomeR")
            Me.dcX801_NomeR = MyBase.Columns("X801_NomeR")
            Me.dcX801_SessoR = MyBase.Columns("X801_SessoR")
            Me.dcX801_DatNasR = MyBase.Columns("X801_DatNasR")
            Me.dcX801_CodComNasR = MyBase.Columns("X801_CodComNasR")
            Me.dcX801_ComNasR = MyBase.Columns("X801_ComNasR")
            Me.dcX801_ProNasR = MyBase.Columns("X801_ProNasR")
            Me.dcX801_CodCarR = MyBase.Columns("X801_CodCarR")
            Me.dcX801_DatCarR = MyBase.Columns("X801_DatCarR")
            Me.dcX801_VarResR = MyBase.Columns("X801_VarResR")
            Me.dcX801_Filler05 = MyBase.Columns("X801_Filler05")
            Me.dcX801_Filler06 = MyBase.Columns("X801_Filler06")
            Me.dcX801_CodFisSocDic_IRAP = MyBase.Columns("X801_CodFisSocDic_IRAP")
            Me.dcX801_RipDatiIrap = MyBase.Columns("X801_RipDatiIrap")
            Me.dcX801_DatIniProc_IRAP = MyBase.Columns("X801_DatIniProc_IRAP")
            Me.dcX801_DatFinProc_IRAP = MyBase.Columns("X801_DatFinProc_IRAP")
            Me.dcX801_NoTerm_IRAP = MyBase.Columns("X801_NoTerm_IRAP")
            Me.dcX801_IntErroriCont = MyBase.Columns("X801_IntErroriCont")
            Me.dcX801_IntErroriContIRAP = MyBase.Columns("X801_IntErroriContIRAP")
            Me.dcX801_TelefonoS = MyBase.Columns("X801_TelefonoS")
            Me.dcX801_Fax = MyBase.Columns("X801_Fax")
            Me.dcX801_TelefonoR = MyBase.Columns("X801_TelefonoR")
        End Sub

    End Class

End Class
