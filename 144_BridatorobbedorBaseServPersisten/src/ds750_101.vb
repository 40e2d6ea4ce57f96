' Defines a serializable typed DataSet built around one typed table named 750_101, together with
' that table's typed row class. Created directly, the dataset builds the table in code through
' InitClass. Deserialized, it reads an XML schema string, registers an empty typed table, merges
' the schema into it and rebinds every column field with InitVars. The table owns one DataColumn
' field per column and exposes each through a read-only Column property, and it makes five of the
' columns its primary key. Each typed row keeps a reference to its table and reads or writes one
' column per property through the DataRowBase helpers GetFieldString, GetFieldShort, GetFieldInt
' and SetField.
Option Strict On
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Serializable lets runtime serialization handle the dataset, and on the way back it enters the
''' protected constructor that takes SerializationInfo. DebuggerStepThrough makes the debugger step
''' over this class's members rather than into them. The nested table and row classes carry the
''' attribute again on their own.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_101
    Inherits DataSetBase

    ' Lista delle tabelle
    Private dt750_101 As _750_101DataTable

    ' Costruttore
    Public Sub New()
        MyBase.New()
        ' Builds the schema in code. InitClass names the dataset, turns on constraint checking and
        ' adds the typed table, whose own constructor has already created every column and the key
        ' constraint.
        InitClass()
    End Sub

    ' Costruttore usato per la deserializzazione
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                      ByVal context As System.Runtime.Serialization.StreamingContext)

        ' SerializationInfo.GetValue throws SerializationException when no "XmlSchema" entry
        ' exists, so the Else branch below runs only when the entry is present but holds Nothing.
        ' CType of Nothing to String stays Nothing.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)

        If Not strSchema Is Nothing Then
            ' A scratch DataSet receives only the schema. ReadXmlSchema loads tables, columns and
            ' constraints but no rows, so the later Merge carries structure alone into this
            ' instance.
            Dim ds As New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The typed table is added empty, with only bridator name, before Merge. The merge then
            ' fills this instance with columns instead of adding a plain DataTable under the same
            ' name, which would make the cast in InitVars fail.
            If Not ds.Tables("750_101") Is Nothing Then Me.Tables.Add(New _750_101DataTable(ds.Tables("750_101")))
            ' InitClass is not called on this path, so the dataset name comes from the serialized
            ' schema instead of the literal set in InitClass.
            Me.DataSetName = ds.DataSetName


            ' Copied before Merge so that, once the merged constraints are in place, this dataset
            ' enforces or skips them exactly as the serialized one did.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False and MissingSchemaAction.Add, schema elements this dataset
            ' lacks are added. Columns and the unique constraint go into the typed table already
            ' registered as 750_101, and any other table in the schema arrives as a plain
            ' DataTable.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars has to come after Merge. Before it the typed table has no columns, so every
            ' name lookup would return Nothing and the typed row properties would fail.
            InitVars()
        Else
            ' The entry held Nothing, so the schema is built in code exactly as in the
            ' parameterless constructor.
            InitClass()
        End If
        ' Runs on both branches, and last, once the tables and column fields exist. What it reads
        ' from info is decided in DataSetBase.
        GetSerializationData(info, context)
    End Sub


    ' Inizializa tutte le variabili di classe
    Friend Sub InitVars()
        ' Tables.Item returns Nothing for a missing name, and CType of Nothing stays Nothing, so
        ' the field becomes Nothing and _750_101 returns Nothing. A table with that name that is
        ' not a _750_101DataTable makes this cast throw InvalidCastException.
        dt750_101 = CType(Tables.Item("750_101"), _750_101DataTable)
        ' Skipping the table's InitVars when the table is absent avoids a call on Nothing.
        If Not dt750_101 Is Nothing Then
            ' Rebinds the table's column fields by name; every typed row property depends on them.
            dt750_101.InitVars()
        End If
    End Sub

    ' Inizializza lo schema della classe
    Private Sub InitClass()
        ' Set here only on the code-built path; the deserialization path takes the name from the
        ' schema.
        DataSetName = "ds750_101"
        ' With EnforceConstraints True, the five-column unique constraint created by the table is
        ' checked as rows are added or changed. A second row with the same five key values then
        ' throws ConstraintException.
        EnforceConstraints = True
        ' Creating the table runs its parameterless constructor, so all columns and the constraint
        ' exist before the table joins the dataset.
        Me.dt750_101 = New _750_101DataTable
        ' The table is registered under bridator own name, 750_101, which InitVars uses later to find
        ' it again.
        Me.Tables.Add(dt750_101)

    End Sub

    ''' <summary>
    ''' Under the ShouldSerialize pattern, returning False tells designers and code serializers not
    ''' to persist the Tables property. The constructors rebuild the table instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Likewise for Relations; InitClass defines no relations between tables.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function


    ' Restituisce una tabella del dataset a partire dal suo tipo
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        ' Runtime types are compared with Is, so only an exact match counts. A table whose class
        ' derives from objtype is not returned.
        Dim objDt As System.Data.DataTable
        For Each objDt In Tables
            ' The first match wins. GetType(_750_101DataTable) returns the typed table, while
            ' GetType(DataTableBase) returns Nothing unless some table is exactly of that class. A
            ' Nothing argument never matches and also gives Nothing. The CType throws
            ' InvalidCastException if the matched table does not derive from DataTableBase, as
            ' when GetType(System.Data.DataTable) meets a plain table added by Merge.
            If objDt.GetType() Is objtype Then Return CType(objDt, DataTableBase)
        Next
        ' Se non la trova restituisce un null
        Return Nothing
    End Function


    ' Proprietà che restituisce le tabelle
    Public ReadOnly Property _750_101() As _750_101DataTable
        Get
            ' Holds whatever InitClass or InitVars last stored. It is Nothing when the dataset has
            ' no table named 750_101.
            Return dt750_101
        End Get
    End Property


    Public Overrides Function Clone() As System.Data.DataSet
        ' The base copy does not set the dataset's table field. InitVars finds the table by name
        ' in the clone and rebinds bridator column fields as well.
        Dim cln As ds750_101 = CType(MyBase.Clone, ds750_101)
        cln.InitVars()
        ' The override keeps the DataSet return type, so callers cast back to ds750_101 to reach
        ' _750_101 on the copy.
        Return cln
    End Function



#Region " class 750_101DataTable "

    ''' <summary>
    ''' Typed table for 750_101. Bridator columns are created by InitClass, or taken from a serialized
    ''' schema and then bound by InitVars. The in-memory key is the five-column constraint at the
    ''' end of InitClass.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_101DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        '''' Proprietà ''''
        Private dcFLAG As System.Data.DataColumn

        ''' <summary>
        ''' Each column field is assigned either by InitClass, when the column is built in code, or
        ''' by InitVars, when the column is found by name after a merge or clone. A field stays
        ''' Nothing if its column is missing.
        ''' </summary>
        Private dcDatVar As System.Data.DataColumn

        Private dcOraVar As System.Data.DataColumn

        Private dcFlagEdit As System.Data.DataColumn

        ''' <summary>
        ''' KeyDic is the first of the five columns in the unique constraint. The others are NumArc,
        ''' Sys_Identity, Sys_ProcessId and Sys_UserNumber.
        ''' </summary>
        Private dcKeyDic As System.Data.DataColumn

        ''' <summary>
        ''' KeyRagSoc carries the PK extended property but is not in the unique constraint. Two rows
        ''' equal on the five constrained columns therefore collide even when their KeyRagSoc values
        ''' differ.
        ''' </summary>
        Private dcKeyRagSoc As System.Data.DataColumn

        ''' <summary>
        ''' KeyCodFis is in the same position as KeyRagSoc: flagged PK, but outside the constraint.
        ''' </summary>
        Private dcKeyCodFis As System.Data.DataColumn

        ''' <summary>
        ''' NumArc is both flagged PK and part of the constraint, second in its column order.
        ''' </summary>
        Private dcNumArc As System.Data.DataColumn

        Private dcRettifica As System.Data.DataColumn

        Private dcCodAnag As System.Data.DataColumn

        ''' <summary>
        ''' TipoDich, PrgTipoDichRed, PrgTipoDichIrap and TipoDich_IRAP are the Int16 columns. Every
        ''' other column not named Sys_ is a String with a MaxLength.
        ''' </summary>
        Private dcTipoDich As System.Data.DataColumn

        Private dcPronSta As System.Data.DataColumn

        Private dcCompIrap As System.Data.DataColumn

        Private dcCompRedditi As System.Data.DataColumn

        Private dcIniPer As System.Data.DataColumn

        Private dcFinPer As System.Data.DataColumn

        Private dcPrgTipoDichRed As System.Data.DataColumn

        Private dcPrgTipoDichIrap As System.Data.DataColumn

        Private dcTipoDich_IRAP As System.Data.DataColumn

        Private dcSimulazione As System.Data.DataColumn

        Private dcCompAC As System.Data.DataColumn

        Private dcCompFC As System.Data.DataColumn

        Private dcCompOP As System.Data.DataColumn

        Private dcCompA As System.Data.DataColumn

        Private dcCompB As System.Data.DataColumn

        Private dcCompD As System.Data.DataColumn

        Private dcCompE As System.Data.DataColumn

        Private dcCompF As System.Data.DataColumn

        Private dcCompG As System.Data.DataColumn

        Private dcCompH As System.Data.DataColumn

        Private dcCompJ As System.Data.DataColumn

        Private dcCompK As System.Data.DataColumn

        Private dcCompL As System.Data.DataColumn

        Private dcCompM As System.Data.DataColumn

        Private dcCompN As System.Data.DataColumn

        Private dcCompO As System.Data.DataColumn

        Private dcCompP As System.Data.DataColumn

        Private dcCompQ As System.Data.DataColumn

        Private dcCompT As System.Data.DataColumn

        Private dcCompU As System.Data.DataColumn

        Private dcCompV As System.Data.DataColumn

        Private dcCompW As System.Data.DataColumn

        Private dcCompX As System.Data.DataColumn

        Private dcCompIntCorr As System.Data.DataColumn

        Private dcCompS As System.Data.DataColumn

        Private dcCompComp As System.Data.DataColumn

        Private dcCompEC As System.Data.DataColumn

        Private dcDatCtrl As System.Data.DataColumn

        Private dcOraCtrl As System.Data.DataColumn

        Private dcData_Sta As System.Data.DataColumn

        Private dcOra_Sta As System.Data.DataColumn

        Private dcDatVarForn As System.Data.DataColumn

        Private dcOraVarForn As System.Data.DataColumn

        Private dcDatCtrl_Irap As System.Data.DataColumn

        Private dcOraCtrl_Irap As System.Data.DataColumn

        Private dcData_Sta_Irap As System.Data.DataColumn

        Private dcOra_Sta_Irap As System.Data.DataColumn

        Private dcDatVarForn_Irap As System.Data.DataColumn

        Private dcOraVarForn_Irap As System.Data.DataColumn

        Private dcScaForn As System.Data.DataColumn

        Private dcScaForn_IRAP As System.Data.DataColumn

        ''' <summary>
        ''' Sys_Identity is the only auto-increment column and the only one declared non-nullable in
        ''' InitClass. The primary key formed by the constraint makes the other four key columns
        ''' non-nullable as well.
        ''' </summary>
        Private dcSys_Identity As System.Data.DataColumn

        ''' <summary>
        ''' Sys_ProcessId has no default and no auto-increment, so it must be set before the row is
        ''' added, or the key's non-null rule rejects the row.
        ''' </summary>
        Private dcSys_ProcessId As System.Data.DataColumn

        ''' <summary>
        ''' Last column added, so it has the highest ordinal (63 of 0 to 63). ItemArray and
        ''' positional access follow the Add order in InitClass.
        ''' </summary>
        Private dcSys_UserNumber As System.Data.DataColumn

        '''' Fine Proprietà ''''

        Friend Sub New()
            ' The base receives the name 750_101, the exact name that the dataset's InitVars and
            ' deserialization constructor look up.
            MyBase.New("750_101")
            ' Columns and the constraint are built before the base properties below are set.
            InitClass()
            '
            MyBase.NomeDatabase = "TELROTRO-2024"
            ' The same base values are set in the other constructor. A table rebuilt from a schema
            ' gets its values from there, so the two lists have to change together.
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            '
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the name of the given table is used; bridator columns, constraints and rows are not
        ''' copied. InitClass is not called, so the columns come later from Merge in the dataset's
        ''' deserialization constructor, followed by InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            ' Only table.TableName is read, so a Nothing argument throws NullReferenceException.
            ' The dataset calls this constructor only after checking that the schema table exists.
            MyBase.New(table.TableName)
            '
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            '
            MyBase.ProgramNs = "obbedor"
        End Sub

        ' Inizializza le variabili di classe
        Friend Sub InitVars()
            ' Fields are looked up by column name, and the names must match those created in
            ' InitClass. A name missing from the schema leaves bridator field Nothing, and the matching
            ' typed row property then fails.
            dcFLAG = MyBase.Columns("FLAG")

            ' Every lookup uses the same indexer. A name that differs only in case still resolves,
            ' because DataColumnCollection falls back to a case-insensitive match when no exact
            ' match exists.
            dcDatVar = MyBase.Columns("DatVar")

            dcOraVar = MyBase.Columns("OraVar")

            dcFlagEdit = MyBase.Columns("FlagEdit")

            ' The key columns are rebound like the rest. Their constraint arrives with the merged
            ' schema, not from this method.
            dcKeyDic = MyBase.Columns("KeyDic")

            dcKeyRagSoc = MyBase.Columns("KeyRagSoc")

            dcKeyCodFis = MyBase.Columns("KeyCodFis")

            dcNumArc = MyBase.Columns("NumArc")

            dcRettifica = MyBase.Columns("Rettifica")

            dcCodAnag = MyBase.Columns("CodAnag")

            dcTipoDich = MyBase.Columns("TipoDich")

            dcPronSta = MyBase.Columns("PronSta")

            ' Int16 and String columns are looked up the same way; the type of each comes from the
            ' schema, not from this method.
            dcCompIrap = MyBase.Columns("CompIrap")

            dcCompRedditi = MyBase.Columns("CompRedditi")

            dcIniPer = MyBase.Columns("IniPer")

            dcFinPer = MyBase.Columns("FinPer")

            dcPrgTipoDichRed = MyBase.Columns("PrgTipoDichRed")

            dcPrgTipoDichIrap = MyBase.Columns("PrgTipoDichIrap")

            dcTipoDich_IRAP = MyBase.Columns("TipoDich_IRAP")

            dcSimulazione = MyBase.Columns("Simulazione")

            dcCompAC = MyBase.Columns("CompAC")

            dcCompFC = MyBase.Columns("CompFC")

            dcCompOP = MyBase.Columns("CompOP")

            dcCompA = MyBase.Columns("CompA")

            dcCompB = MyBase.Columns("CompB")

            dcCompD = MyBase.Columns("CompD")

            dcCompE = MyBase.Columns("CompE")

            dcCompF = MyBase.Columns("CompF")

            dcCompG = MyBase.Columns("CompG")

            dcCompH = MyBase.Columns("CompH")

            dcCompJ = MyBase.Columns("CompJ")

            dcCompK = MyBase.Columns("CompK")

            dcCompL = MyBase.Columns("CompL")

            dcCompM = MyBase.Columns("CompM")

            dcCompN = MyBase.Columns("CompN")

            dcCompO = MyBase.Columns("CompO")

            dcCompP = MyBase.Columns("CompP")

            dcCompQ = MyBase.Columns("CompQ")

            dcCompT = MyBase.Columns("CompT")

            dcCompU = MyBase.Columns("CompU")

            dcCompV = MyBase.Columns("CompV")

            dcCompW = MyBase.Columns("CompW")

            dcCompX = MyBase.Columns("CompX")

            ' A column found here but of a different type from the one InitClass would create is
            ' still bound, and the typed row property then reads it through the helper for its
            ' declared type.
            dcCompIntCorr = MyBase.Columns("CompIntCorr")

            dcCompS = MyBase.Columns("CompS")

            dcCompComp = MyBase.Columns("CompComp")

            dcCompEC = MyBase.Columns("CompEC")

            dcDatCtrl = MyBase.Columns("DatCtrl")

            dcOraCtrl = MyBase.Columns("OraCtrl")

            dcData_Sta = MyBase.Columns("Data_Sta")

            dcOra_Sta = MyBase.Columns("Ora_Sta")

            dcDatVarForn = MyBase.Columns("DatVarForn")

            dcOraVarForn = MyBase.Columns("OraVarForn")

            dcDatCtrl_Irap = MyBase.Columns("DatCtrl_Irap")

            dcOraCtrl_Irap = MyBase.Columns("OraCtrl_Irap")

            dcData_Sta_Irap = MyBase.Columns("Data_Sta_Irap")

            dcOra_Sta_Irap = MyBase.Columns("Ora_Sta_Irap")

            dcDatVarForn_Irap = MyBase.Columns("DatVarForn_Irap")

            dcOraVarForn_Irap = MyBase.Columns("OraVarForn_Irap")

            dcScaForn = MyBase.Columns("ScaForn")

            dcScaForn_IRAP = MyBase.Columns("ScaForn_IRAP")

            ' On this path, Sys_Identity's auto-increment seed and step come from the merged
            ' schema, not from InitClass.
            dcSys_Identity = MyBase.Columns("Sys_Identity")

            dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")

            ' Last lookup. When the schema holds every column, all 64 fields now match the columns
            ' InitClass would have created.
            dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")

        End Sub

        Private Sub InitClass()
            ' A String column with a MaxLength of 1. Storing "AB" throws ArgumentException, while
            ' DBNull is accepted because AllowDBNull keeps its default of True.
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1

            ' Columns are added in this sequence, which fixes their ordinals. ItemArray values and
            ' positional reads follow the same order.
            MyBase.Columns.Add(dcFLAG)

            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVar allows 6 characters and OraVar 4, so a seven-character string in DatVar is
            ' rejected when stored.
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
            ' The PK extended property is set to True on KeyDic, KeyRagSoc, KeyCodFis and NumArc.
            ' It is metadata and adds no constraint by itself.
            dcKeyDic.ExtendedProperties.Add("PK", True)

            MyBase.Columns.Add(dcKeyDic)

            dcKeyRagSoc = New System.Data.DataColumn("KeyRagSoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' KeyRagSoc allows up to 40 characters; 41 fail with ArgumentException.
            dcKeyRagSoc.MaxLength = 40
            dcKeyRagSoc.ExtendedProperties.Add("PK", True)

            MyBase.Columns.Add(dcKeyRagSoc)

            dcKeyCodFis = New System.Data.DataColumn("KeyCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' KeyCodFis allows up to 17 characters.
            dcKeyCodFis.MaxLength = 17
            dcKeyCodFis.ExtendedProperties.Add("PK", True)

            MyBase.Columns.Add(dcKeyCodFis)

            dcNumArc = New System.Data.DataColumn("NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' NumArc allows up to 3 characters, so "001" fits and "0001" does not.
            dcNumArc.MaxLength = 3
            dcNumArc.ExtendedProperties.Add("PK", True)

            MyBase.Columns.Add(dcNumArc)

            dcRettifica = New System.Data.DataColumn("Rettifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRettifica.MaxLength = 1

            MyBase.Columns.Add(dcRettifica)

            dcCodAnag = New System.Data.DataColumn("CodAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CodAnag allows up to 12 characters and has no PK flag.
            dcCodAnag.MaxLength = 12

            MyBase.Columns.Add(dcCodAnag)

            ' The Int16 columns get no MaxLength. A value outside -32768 to 32767 cannot be stored
            ' in them.
            dcTipoDich = New System.Data.DataColumn("TipoDich", GetType(System.Int16), Nothing, System.Data.MappingType.Element)

            MyBase.Columns.Add(dcTipoDich)

            dcPronSta = New System.Data.DataColumn("PronSta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPronSta.MaxLength = 1

            MyBase.Columns.Add(dcPronSta)

            dcCompIrap = New System.Data.DataColumn("CompIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIrap.MaxLength = 1

            MyBase.Columns.Add(dcCompIrap)

            dcCompRedditi = New System.Data.DataColumn("CompRedditi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompRedditi.MaxLength = 1

            MyBase.Columns.Add(dcCompRedditi)

            dcIniPer = New System.Data.DataColumn("IniPer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' IniPer and FinPer take 8 characters, like the DatCtrl and Data_Sta columns further
            ' down.
            dcIniPer.MaxLength = 8

            MyBase.Columns.Add(dcIniPer)

            dcFinPer = New System.Data.DataColumn("FinPer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFinPer.MaxLength = 8

            MyBase.Columns.Add(dcFinPer)

            dcPrgTipoDichRed = New System.Data.DataColumn("PrgTipoDichRed", GetType(System.Int16), Nothing, System.Data.MappingType.Element)

            MyBase.Columns.Add(dcPrgTipoDichRed)

            dcPrgTipoDichIrap = New System.Data.DataColumn("PrgTipoDichIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)

            MyBase.Columns.Add(dcPrgTipoDichIrap)

            dcTipoDich_IRAP = New System.Data.DataColumn("TipoDich_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)

            MyBase.Columns.Add(dcTipoDich_IRAP)

            ' Simulazione is a one-character column, like most flag-like columns here.
            dcSimulazione = New System.Data.DataColumn("Simulazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSimulazione.MaxLength = 1

            MyBase.Columns.Add(dcSimulazione)

            ' Each Comp column from here through CompEC holds at most one character.
            dcCompAC = New System.Data.DataColumn("CompAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompAC.MaxLength = 1

            MyBase.Columns.Add(dcCompAC)

            dcCompFC = New System.Data.DataColumn("CompFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompFC.MaxLength = 1

            MyBase.Columns.Add(dcCompFC)

            dcCompOP = New System.Data.DataColumn("CompOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompOP.MaxLength = 1

            MyBase.Columns.Add(dcCompOP)

            dcCompA = New System.Data.DataColumn("CompA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompA.MaxLength = 1

            MyBase.Columns.Add(dcCompA)

            dcCompB = New System.Data.DataColumn("CompB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompB.MaxLength = 1

            MyBase.Columns.Add(dcCompB)

            dcCompD = New System.Data.DataColumn("CompD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompD.MaxLength = 1

            MyBase.Columns.Add(dcCompD)

            dcCompE = New System.Data.DataColumn("CompE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompE.MaxLength = 1

            MyBase.Columns.Add(dcCompE)

            dcCompF = New System.Data.DataColumn("CompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompF.MaxLength = 1

            MyBase.Columns.Add(dcCompF)

            dcCompG = New System.Data.DataColumn("CompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompG.MaxLength = 1

            MyBase.Columns.Add(dcCompG)

            dcCompH = New System.Data.DataColumn("CompH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompH.MaxLength = 1

            MyBase.Columns.Add(dcCompH)

            dcCompJ = New System.Data.DataColumn("CompJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompJ.MaxLength = 1

            MyBase.Columns.Add(dcCompJ)

            dcCompK = New System.Data.DataColumn("CompK", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompK.MaxLength = 1

            MyBase.Columns.Add(dcCompK)

            dcCompL = New System.Data.DataColumn("CompL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompL.MaxLength = 1

            MyBase.Columns.Add(dcCompL)

            dcCompM = New System.Data.DataColumn("CompM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompM.MaxLength = 1

            MyBase.Columns.Add(dcCompM)

            dcCompN = New System.Data.DataColumn("CompN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompN.MaxLength = 1

            MyBase.Columns.Add(dcCompN)

            dcCompO = New System.Data.DataColumn("CompO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO.MaxLength = 1

            MyBase.Columns.Add(dcCompO)

            dcCompP = New System.Data.DataColumn("CompP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompP.MaxLength = 1

            MyBase.Columns.Add(dcCompP)

            dcCompQ = New System.Data.DataColumn("CompQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompQ.MaxLength = 1

            MyBase.Columns.Add(dcCompQ)

            dcCompT = New System.Data.DataColumn("CompT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompT.MaxLength = 1

            MyBase.Columns.Add(dcCompT)

            dcCompU = New System.Data.DataColumn("CompU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompU.MaxLength = 1

            MyBase.Columns.Add(dcCompU)

            dcCompV = New System.Data.DataColumn("CompV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompV.MaxLength = 1

            MyBase.Columns.Add(dcCompV)

            dcCompW = New System.Data.DataColumn("CompW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompW.MaxLength = 1

            MyBase.Columns.Add(dcCompW)

            dcCompX = New System.Data.DataColumn("CompX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompX.MaxLength = 1

            MyBase.Columns.Add(dcCompX)

            dcCompIntCorr = New System.Data.DataColumn("CompIntCorr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIntCorr.MaxLength = 1

            MyBase.Columns.Add(dcCompIntCorr)

            dcCompS = New System.Data.DataColumn("CompS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompS.MaxLength = 1

            MyBase.Columns.Add(dcCompS)

            dcCompComp = New System.Data.DataColumn("CompComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompComp.MaxLength = 1

            MyBase.Columns.Add(dcCompComp)

            dcCompEC = New System.Data.DataColumn("CompEC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompEC.MaxLength = 1

            MyBase.Columns.Add(dcCompEC)

            ' From DatCtrl to OraVarForn_Irap the columns alternate: 8 characters for each Dat or
            ' Data column and 6 for each Ora column.
            dcDatCtrl = New System.Data.DataColumn("DatCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatCtrl.MaxLength = 8

            MyBase.Columns.Add(dcDatCtrl)

            dcOraCtrl = New System.Data.DataColumn("OraCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraCtrl.MaxLength = 6

            MyBase.Columns.Add(dcOraCtrl)

            dcData_Sta = New System.Data.DataColumn("Data_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcData_Sta.MaxLength = 8

            MyBase.Columns.Add(dcData_Sta)

            dcOra_Sta = New System.Data.DataColumn("Ora_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOra_Sta.MaxLength = 6

            MyBase.Columns.Add(dcOra_Sta)

            dcDatVarForn = New System.Data.DataColumn("DatVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarForn.MaxLength = 8

            MyBase.Columns.Add(dcDatVarForn)

            dcOraVarForn = New System.Data.DataColumn("OraVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarForn.MaxLength = 6

            MyBase.Columns.Add(dcOraVarForn)

            dcDatCtrl_Irap = New System.Data.DataColumn("DatCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatCtrl_Irap.MaxLength = 8

            MyBase.Columns.Add(dcDatCtrl_Irap)

            dcOraCtrl_Irap = New System.Data.DataColumn("OraCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraCtrl_Irap.MaxLength = 6

            MyBase.Columns.Add(dcOraCtrl_Irap)

            dcData_Sta_Irap = New System.Data.DataColumn("Data_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcData_Sta_Irap.MaxLength = 8

            MyBase.Columns.Add(dcData_Sta_Irap)

            dcOra_Sta_Irap = New System.Data.DataColumn("Ora_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOra_Sta_Irap.MaxLength = 6

            MyBase.Columns.Add(dcOra_Sta_Irap)

            dcDatVarForn_Irap = New System.Data.DataColumn("DatVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarForn_Irap.MaxLength = 8

            MyBase.Columns.Add(dcDatVarForn_Irap)

            dcOraVarForn_Irap = New System.Data.DataColumn("OraVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarForn_Irap.MaxLength = 6

            MyBase.Columns.Add(dcOraVarForn_Irap)

            ' ScaForn and ScaForn_IRAP hold one character each.
            dcScaForn = New System.Data.DataColumn("ScaForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScaForn.MaxLength = 1

            MyBase.Columns.Add(dcScaForn)

            dcScaForn_IRAP = New System.Data.DataColumn("ScaForn_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScaForn_IRAP.MaxLength = 1

            MyBase.Columns.Add(dcScaForn_IRAP)

            ' Int32 column whose values the table generates instead of the caller.
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Non-nullable even before the constraint below makes it part of the primary key.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            ' With seed 1 and step 1, the first new row gets 1, the second 2, the third 3, and so
            ' on in creation order.
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1

            MyBase.Columns.Add(dcSys_Identity)

            ' No default value, so an unset value stays DBNull, which the primary key forbids when
            ' the row is added.
            dcSys_ProcessId = New System.Data.DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)

            MyBase.Columns.Add(dcSys_ProcessId)

            ' Same rule as Sys_ProcessId: it must hold a value before the row joins the table.
            dcSys_UserNumber = New System.Data.DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)

            MyBase.Columns.Add(dcSys_UserNumber)

            ' Passing True makes this constraint the table's primary key over KeyDic, NumArc,
            ' Sys_Identity, Sys_ProcessId and Sys_UserNumber, in that order, which is the order
            ' Rows.Find and FindByKey expect. It also makes those five columns non-nullable. Two
            ' rows with KeyDic "A1", NumArc "001", Sys_ProcessId 7 and Sys_UserNumber 2 still
            ' differ through their generated Sys_Identity values 1 and 2.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_101", New System.Data.DataColumn() {dcKeyDic, dcNumArc, dcSys_Identity, dcSys_ProcessId, dcSys_UserNumber}, True))

        End Sub

        '''' Proprietà ''''

        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                ' Each Column property returns its field unchanged. On a table whose InitVars has
                ' not run after a merge it returns Nothing, and the row properties then fail at
                ' Me(c).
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

        ''' <summary>
        ''' KeyDicColumn and NumArcColumn return two of the five key columns; the other three are
        ''' the Sys_ columns at the end.
        ''' </summary>
        Public ReadOnly Property KeyDicColumn() As System.Data.DataColumn
            Get
                Return dcKeyDic
            End Get
        End Property

        ''' <summary>
        ''' KeyRagSocColumn returns a PK-flagged column that is not part of the unique constraint.
        ''' </summary>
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

        Public ReadOnly Property NumArcColumn() As System.Data.DataColumn
            Get
                Return dcNumArc
            End Get
        End Property

        Public ReadOnly Property RettificaColumn() As System.Data.DataColumn
            Get
                Return dcRettifica
            End Get
        End Property

        Public ReadOnly Property CodAnagColumn() As System.Data.DataColumn
            Get
                Return dcCodAnag
            End Get
        End Property

        ''' <summary>
        ''' TipoDichColumn returns an Int16 column, which the row property reads through
        ''' GetFieldShort.
        ''' </summary>
        Public ReadOnly Property TipoDichColumn() As System.Data.DataColumn
            Get
                Return dcTipoDich
            End Get
        End Property

        Public ReadOnly Property PronStaColumn() As System.Data.DataColumn
            Get
                Return dcPronSta
            End Get
        End Property

        Public ReadOnly Property CompIrapColumn() As System.Data.DataColumn
            Get
                Return dcCompIrap
            End Get
        End Property

        Public ReadOnly Property CompRedditiColumn() As System.Data.DataColumn
            Get
                Return dcCompRedditi
            End Get
        End Property

        Public ReadOnly Property IniPerColumn() As System.Data.DataColumn
            Get
                Return dcIniPer
            End Get
        End Property

        Public ReadOnly Property FinPerColumn() As System.Data.DataColumn
            Get
                Return dcFinPer
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichRedColumn() As System.Data.DataColumn
            Get
                Return dcPrgTipoDichRed
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichIrapColumn() As System.Data.DataColumn
            Get
                Return dcPrgTipoDichIrap
            End Get
        End Property

        Public ReadOnly Property TipoDich_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcTipoDich_IRAP
            End Get
        End Property

        Public ReadOnly Property SimulazioneColumn() As System.Data.DataColumn
            Get
                Return dcSimulazione
            End Get
        End Property

        Public ReadOnly Property CompACColumn() As System.Data.DataColumn
            Get
                Return dcCompAC
            End Get
        End Property

        Public ReadOnly Property CompFCColumn() As System.Data.DataColumn
            Get
                Return dcCompFC
            End Get
        End Property

        Public ReadOnly Property CompOPColumn() As System.Data.DataColumn
            Get
                Return dcCompOP
            End Get
        End Property

        Public ReadOnly Property CompAColumn() As System.Data.DataColumn
            Get
                Return dcCompA
            End Get
        End Property

        Public ReadOnly Property CompBColumn() As System.Data.DataColumn
            Get
                Return dcCompB
            End Get
        End Property

        Public ReadOnly Property CompDColumn() As System.Data.DataColumn
            Get
                Return dcCompD
            End Get
        End Property

        Public ReadOnly Property CompEColumn() As System.Data.DataColumn
            Get
                Return dcCompE
            End Get
        End Property

        Public ReadOnly Property CompFColumn() As System.Data.DataColumn
            Get
                Return dcCompF
            End Get
        End Property

        Public ReadOnly Property CompGColumn() As System.Data.DataColumn
            Get
                Return dcCompG
            End Get
        End Property

        Public ReadOnly Property CompHColumn() As System.Data.DataColumn
            Get
                Return dcCompH
            End Get
        End Property

        Public ReadOnly Property CompJColumn() As System.Data.DataColumn
            Get
                Return dcCompJ
            End Get
        End Property

        Public ReadOnly Property CompKColumn() As System.Data.DataColumn
            Get
                Return dcCompK
            End Get
        End Property

        Public ReadOnly Property CompLColumn() As System.Data.DataColumn
            Get
                Return dcCompL
            End Get
        End Property

        Public ReadOnly Property CompMColumn() As System.Data.DataColumn
            Get
                Return dcCompM
            End Get
        End Property

        Public ReadOnly Property CompNColumn() As System.Data.DataColumn
            Get
                Return dcCompN
            End Get
        End Property

        Public ReadOnly Property CompOColumn() As System.Data.DataColumn
            Get
                Return dcCompO
            End Get
        End Property

        Public ReadOnly Property CompPColumn() As System.Data.DataColumn
            Get
                Return dcCompP
            End Get
        End Property

        Public ReadOnly Property CompQColumn() As System.Data.DataColumn
            Get
                Return dcCompQ
            End Get
        End Property

        Public ReadOnly Property CompTColumn() As System.Data.DataColumn
            Get
                Return dcCompT
            End Get
        End Property

        Public ReadOnly Property CompUColumn() As System.Data.DataColumn
            Get
                Return dcCompU
            End Get
        End Property

        Public ReadOnly Property CompVColumn() As System.Data.DataColumn
            Get
                Return dcCompV
            End Get
        End Property

        Public ReadOnly Property CompWColumn() As System.Data.DataColumn
            Get
                Return dcCompW
            End Get
        End Property

        Public ReadOnly Property CompXColumn() As System.Data.DataColumn
            Get
                Return dcCompX
            End Get
        End Property

        Public ReadOnly Property CompIntCorrColumn() As System.Data.DataColumn
            Get
                Return dcCompIntCorr
            End Get
        End Property

        Public ReadOnly Property CompSColumn() As System.Data.DataColumn
            Get
                Return dcCompS
            End Get
        End Property

        Public ReadOnly Property CompCompColumn() As System.Data.DataColumn
            Get
                Return dcCompComp
            End Get
        End Property

        Public ReadOnly Property CompECColumn() As System.Data.DataColumn
            Get
                Return dcCompEC
            End Get
        End Property

        Public ReadOnly Property DatCtrlColumn() As System.Data.DataColumn
            Get
                Return dcDatCtrl
            End Get
        End Property

        Public ReadOnly Property OraCtrlColumn() As System.Data.DataColumn
            Get
                Return dcOraCtrl
            End Get
        End Property

        Public ReadOnly Property Data_StaColumn() As System.Data.DataColumn
            Get
                Return dcData_Sta
            End Get
        End Property

        Public ReadOnly Property Ora_StaColumn() As System.Data.DataColumn
            Get
                Return dcOra_Sta
            End Get
        End Property

        Public ReadOnly Property DatVarFornColumn() As System.Data.DataColumn
            Get
                Return dcDatVarForn
            End Get
        End Property

        Public ReadOnly Property OraVarFornColumn() As System.Data.DataColumn
            Get
                Return dcOraVarForn
            End Get
        End Property

        Public ReadOnly Property DatCtrl_IrapColumn() As System.Data.DataColumn
            Get
                Return dcDatCtrl_Irap
            End Get
        End Property

        Public ReadOnly Property OraCtrl_IrapColumn() As System.Data.DataColumn
            Get
                Return dcOraCtrl_Irap
            End Get
        End Property

        Public ReadOnly Property Data_Sta_IrapColumn() As System.Data.DataColumn
            Get
                Return dcData_Sta_Irap
            End Get
        End Property

        Public ReadOnly Property Ora_Sta_IrapColumn() As System.Data.DataColumn
            Get
                Return dcOra_Sta_Irap
            End Get
        End Property

        Public ReadOnly Property DatVarForn_IrapColumn() As System.Data.DataColumn
            Get
                Return dcDatVarForn_Irap
            End Get
        End Property

        Public ReadOnly Property OraVarForn_IrapColumn() As System.Data.DataColumn
            Get
                Return dcOraVarForn_Irap
            End Get
        End Property

        Public ReadOnly Property ScaFornColumn() As System.Data.DataColumn
            Get
                Return dcScaForn
            End Get
        End Property

        Public ReadOnly Property ScaForn_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcScaForn_IRAP
            End Get
        End Property

        ''' <summary>
        ''' Sys_IdentityColumn returns the auto-increment column that keeps rows with otherwise
        ''' equal keys apart.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        ''' <summary>
        ''' Sys_ProcessIdColumn and Sys_UserNumberColumn return the two key columns that callers
        ''' fill themselves.
        ''' </summary>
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


        ' Conta il numero di righe del datatable
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in the collection, including rows marked Deleted, because
                ' Rows.Count does not filter by state.
                Return MyBase.Rows.Count
            End Get
        End Property


        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_101Row
            Get
                ' The index runs from 0 to Count - 1; outside that range the Rows indexer throws
                ' IndexOutOfRangeException. The cast holds because NewRowFromBuilder makes rows
                ' built by this table into _750_101Row instances.
                Return CType(MyBase.Rows(index), _750_101Row)
            End Get
        End Property

        '''' Fine-Proprietà ''''

        Public Overrides Function Clone() As System.Data.DataTable
            ' Base cloning copies structure but not rows.
            Dim cln As _750_101DataTable = CType(MyBase.Clone, _750_101DataTable)
            ' InitVars points the copy's column fields at the copy's own columns, so its typed
            ' accessors never reach columns of this table.
            cln.InitVars()
            Return cln
        End Function

        '''' Metodi ''''

        Public Function New_750_101Row() As _750_101Row
            ' NewRow builds the row through NewRowFromBuilder and fills Sys_Identity with the next
            ' auto-increment value. The row stays detached until Add_750_101Row.
            Return CType(Me.NewRow(), _750_101Row)
        End Function

        Public Sub Remove_750_101Row(ByVal row As _750_101Row)
            ' Rows.Remove takes the row out of the table outright, unlike Delete, so no deleted
            ' state is left behind. A row that is not in this table makes the call throw.
            MyBase.Rows.Remove(row)
        End Sub

        Public Sub Add_750_101Row(ByVal row As _750_101Row)
            ' Adding checks the key while constraints are enforced. DBNull in any key column
            ' throws NoNullAllowedException, and key values equal to another row's throw
            ' ConstraintException. A row from another table, or one already added, also throws.
            MyBase.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Yields the rows as _750_101Row objects through the non-generic IEnumerator, so each
            ' item needs a cast. Deleted rows are included.
            Return MyBase.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' DataTable calls this whenever it creates a row, which is how rows of this table
            ' become _750_101Row instances.
            Return New _750_101Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Reports the typed row class to DataTable as the type of its rows.
            Return GetType(_750_101Row)
        End Function


        Public Function FindByKey(ByVal KeyDic As String, ByVal NumArc As String, ByVal Sys_Identity As Int32, ByVal Sys_ProcessId As Int32, ByVal Sys_UserNumber As Int32) As _750_101Row
            ' Rows.Find matches the values against the primary-key columns in constraint order:
            ' KeyDic, NumArc, Sys_Identity, Sys_ProcessId, Sys_UserNumber. FindByKey("A1", "001",
            ' 1, 7, 2) returns that row or Nothing. A table without a primary key, as after a
            ' merge whose schema lacked the constraint, throws MissingPrimaryKeyException.
            Return CType(Me.Rows.Find(New Object() {KeyDic, NumArc, Sys_Identity, Sys_ProcessId, Sys_UserNumber}), _750_101Row)
        End Function

        '''' Fine-Metodi ''''
    End Class

#End Region

#Region " class 750_101Row "

    ''' <summary>
    ''' Typed row. Each property reads and writes bridator own column through the base helpers, passing
    ''' the column name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_101Row
        Inherits DataRowBase

        '''' Proprietà ''''
        Private dt750_101 As _750_101DataTable
        '''' Fine-Proprietà ''''

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            ' After the base constructor, Me.Table is the table that called NewRowFromBuilder, a
            ' _750_101DataTable, so the following cast holds. The row keeps that reference for
            ' every property.
            MyBase.New(rb)
            '
            Me.dt750_101 = CType(Me.Table, _750_101DataTable)
        End Sub

        '''' Proprietà ''''

        Public Property [FLAG]() As [String]
            Get
                ' Each getter reads the stored value and passes it, with the column name, to
                ' GetFieldString, GetFieldShort or GetFieldInt for the typed result. It then
                ' stores objValue back into the column before returning. On a Deleted row, Me(c)
                ' already throws DeletedRowInaccessibleException, and a Nothing column field makes
                ' Me(c) fail too.
                Dim c As System.Data.DataColumn = dt750_101.FLAGColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.FLAGColumn.ColumnName)
                ' The write-back stores whatever objValue holds after the helper call, so it goes
                ' through the same MaxLength and constraint checks as an ordinary assignment.
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                ' Each setter starts from the value currently stored and hands both it and the new
                ' Value, with the column name, to SetField.
                Dim c As System.Data.DataColumn = dt750_101.FLAGColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.FLAGColumn.ColumnName)
                ' Storing objValue is the only write. A String longer than the column's MaxLength,
                ' 1 character here, throws ArgumentException at this point.
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Same get and set pattern as FLAG over the DatVar column. Its limit is 6 characters, and
        ''' the setter's final store rejects anything longer.
        ''' </summary>
        Public Property [DatVar]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.DatVarColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.DatVarColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.DatVarColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.DatVarColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' OraVar follows the pattern with a 4-character limit, shorter than the 6 used by the
        ''' other Ora columns.
        ''' </summary>
        Public Property [OraVar]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.OraVarColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.OraVarColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.OraVarColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.OraVarColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' FlagEdit accepts one character, like FLAG.
        ''' </summary>
        Public Property [FlagEdit]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.FlagEditColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.FlagEditColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.FlagEditColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.FlagEditColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' KeyDic is in the primary key. A write on a row already in the table re-checks the
        ''' constraint, so a value that makes all five key values equal another row's throws
        ''' ConstraintException while constraints are enforced. The limit is 4 characters.
        ''' </summary>
        Public Property [KeyDic]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.KeyDicColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.KeyDicColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.KeyDicColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.KeyDicColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' KeyRagSoc, up to 40 characters, can change without touching the key constraint despite
        ''' its PK extended property.
        ''' </summary>
        Public Property [KeyRagSoc]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.KeyRagSocColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.KeyRagSocColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.KeyRagSocColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.KeyRagSocColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' KeyCodFis, up to 17 characters, is likewise outside the constraint.
        ''' </summary>
        Public Property [KeyCodFis]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.KeyCodFisColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.KeyCodFisColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.KeyCodFisColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.KeyCodFisColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' NumArc, up to 3 characters, is in the key. Its setter faces the same duplicate check as
        ''' KeyDic, and DBNull is refused once the row is in the table.
        ''' </summary>
        Public Property [NumArc]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.NumArcColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.NumArcColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.NumArcColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.NumArcColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Rettifica holds one character.
        ''' </summary>
        Public Property [Rettifica]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.RettificaColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.RettificaColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.RettificaColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.RettificaColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CodAnag takes up to 12 characters and is checked only for length when stored.
        ''' </summary>
        Public Property [CodAnag]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CodAnagColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CodAnagColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CodAnagColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CodAnagColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Int16 column read through GetFieldShort. No MaxLength applies to the setter's store, and
        ''' what DBNull reads as is decided by GetFieldShort.
        ''' </summary>
        Public Property [TipoDich]() As [Int16]
            Get
                Dim c As System.Data.DataColumn = dt750_101.TipoDichColumn
                Dim objValue As Object = Me(c)
                Dim value As [Int16] = Me.GetFieldShort(objValue, dt750_101.TipoDichColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [Int16])
                Dim c As System.Data.DataColumn = dt750_101.TipoDichColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.TipoDichColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' PronSta holds one character.
        ''' </summary>
        Public Property [PronSta]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.PronStaColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.PronStaColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.PronStaColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.PronStaColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompIrap holds one character.
        ''' </summary>
        Public Property [CompIrap]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompIrapColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompIrapColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompIrapColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompIrapColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompRedditi holds one character.
        ''' </summary>
        Public Property [CompRedditi]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompRedditiColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompRedditiColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompRedditiColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompRedditiColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' IniPer accepts up to 8 characters, so a ninth character is rejected by the setter's
        ''' store.
        ''' </summary>
        Public Property [IniPer]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.IniPerColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.IniPerColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.IniPerColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.IniPerColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' FinPer has the same 8-character limit as IniPer.
        ''' </summary>
        Public Property [FinPer]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.FinPerColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.FinPerColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.FinPerColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.FinPerColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Int16 column read through GetFieldShort, like TipoDich.
        ''' </summary>
        Public Property [PrgTipoDichRed]() As [Int16]
            Get
                Dim c As System.Data.DataColumn = dt750_101.PrgTipoDichRedColumn
                Dim objValue As Object = Me(c)
                Dim value As [Int16] = Me.GetFieldShort(objValue, dt750_101.PrgTipoDichRedColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [Int16])
                Dim c As System.Data.DataColumn = dt750_101.PrgTipoDichRedColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.PrgTipoDichRedColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Int16 column read through GetFieldShort.
        ''' </summary>
        Public Property [PrgTipoDichIrap]() As [Int16]
            Get
                Dim c As System.Data.DataColumn = dt750_101.PrgTipoDichIrapColumn
                Dim objValue As Object = Me(c)
                Dim value As [Int16] = Me.GetFieldShort(objValue, dt750_101.PrgTipoDichIrapColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [Int16])
                Dim c As System.Data.DataColumn = dt750_101.PrgTipoDichIrapColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.PrgTipoDichIrapColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Int16 column read through GetFieldShort. This and TipoDich are separate columns with
        ''' separate values.
        ''' </summary>
        Public Property [TipoDich_IRAP]() As [Int16]
            Get
                Dim c As System.Data.DataColumn = dt750_101.TipoDich_IRAPColumn
                Dim objValue As Object = Me(c)
                Dim value As [Int16] = Me.GetFieldShort(objValue, dt750_101.TipoDich_IRAPColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [Int16])
                Dim c As System.Data.DataColumn = dt750_101.TipoDich_IRAPColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.TipoDich_IRAPColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Simulazione holds one character.
        ''' </summary>
        Public Property [Simulazione]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.SimulazioneColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.SimulazioneColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.SimulazioneColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.SimulazioneColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompAC holds one character; an empty string fits, two characters do not.
        ''' </summary>
        Public Property [CompAC]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompACColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompACColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompACColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompACColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompFC holds one character.
        ''' </summary>
        Public Property [CompFC]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompFCColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompFCColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompFCColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompFCColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompOP holds one character.
        ''' </summary>
        Public Property [CompOP]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompOPColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompOPColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompOPColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompOPColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompA holds one character.
        ''' </summary>
        Public Property [CompA]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompAColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompAColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompAColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompAColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompB holds one character.
        ''' </summary>
        Public Property [CompB]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompBColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompBColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompBColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompBColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompD holds one character.
        ''' </summary>
        Public Property [CompD]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompDColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompDColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompDColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompDColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompE holds one character.
        ''' </summary>
        Public Property [CompE]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompEColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompEColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompEColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompEColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompF holds one character.
        ''' </summary>
        Public Property [CompF]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompFColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompFColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompFColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompFColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompG holds one character.
        ''' </summary>
        Public Property [CompG]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompGColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompGColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompGColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompGColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompH holds one character.
        ''' </summary>
        Public Property [CompH]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompHColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompHColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompHColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompHColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompJ holds one character.
        ''' </summary>
        Public Property [CompJ]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompJColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompJColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompJColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompJColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompK holds one character.
        ''' </summary>
        Public Property [CompK]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompKColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompKColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompKColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompKColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompL holds one character.
        ''' </summary>
        Public Property [CompL]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompLColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompLColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompLColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompLColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompM holds one character.
        ''' </summary>
        Public Property [CompM]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompMColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompMColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompMColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompMColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompN holds one character.
        ''' </summary>
        Public Property [CompN]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompNColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompNColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompNColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompNColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompO holds one character.
        ''' </summary>
        Public Property [CompO]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompOColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompOColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompOColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompOColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompP holds one character.
        ''' </summary>
        Public Property [CompP]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompPColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompPColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompPColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompPColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompQ holds one character.
        ''' </summary>
        Public Property [CompQ]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompQColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompQColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompQColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompQColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompT holds one character.
        ''' </summary>
        Public Property [CompT]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompTColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompTColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompTColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompTColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompU holds one character.
        ''' </summary>
        Public Property [CompU]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompUColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompUColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompUColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompUColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompV holds one character.
        ''' </summary>
        Public Property [CompV]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompVColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompVColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompVColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompVColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompW holds one character.
        ''' </summary>
        Public Property [CompW]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompWColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompWColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompWColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompWColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompX holds one character.
        ''' </summary>
        Public Property [CompX]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompXColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompXColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompXColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompXColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompIntCorr holds one character despite its longer name.
        ''' </summary>
        Public Property [CompIntCorr]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompIntCorrColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompIntCorrColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompIntCorrColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompIntCorrColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompS holds one character.
        ''' </summary>
        Public Property [CompS]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompSColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompSColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompSColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompSColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompComp holds one character.
        ''' </summary>
        Public Property [CompComp]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompCompColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompCompColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompCompColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompCompColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' CompEC holds one character and is the last of the one-character Comp columns.
        ''' </summary>
        Public Property [CompEC]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.CompECColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.CompECColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.CompECColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.CompECColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' DatCtrl takes up to 8 characters.
        ''' </summary>
        Public Property [DatCtrl]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.DatCtrlColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.DatCtrlColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.DatCtrlColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.DatCtrlColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' OraCtrl takes up to 6 characters.
        ''' </summary>
        Public Property [OraCtrl]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.OraCtrlColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.OraCtrlColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.OraCtrlColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.OraCtrlColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Data_Sta takes up to 8 characters.
        ''' </summary>
        Public Property [Data_Sta]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.Data_StaColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.Data_StaColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.Data_StaColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.Data_StaColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Ora_Sta takes up to 6 characters.
        ''' </summary>
        Public Property [Ora_Sta]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.Ora_StaColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.Ora_StaColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.Ora_StaColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.Ora_StaColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' DatVarForn takes up to 8 characters, unlike DatVar's 6.
        ''' </summary>
        Public Property [DatVarForn]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.DatVarFornColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.DatVarFornColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.DatVarFornColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.DatVarFornColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' OraVarForn takes up to 6 characters, unlike OraVar's 4.
        ''' </summary>
        Public Property [OraVarForn]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.OraVarFornColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.OraVarFornColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.OraVarFornColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.OraVarFornColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' DatCtrl_Irap takes up to 8 characters and is a separate column from DatCtrl.
        ''' </summary>
        Public Property [DatCtrl_Irap]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.DatCtrl_IrapColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.DatCtrl_IrapColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.DatCtrl_IrapColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.DatCtrl_IrapColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' OraCtrl_Irap takes up to 6 characters.
        ''' </summary>
        Public Property [OraCtrl_Irap]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.OraCtrl_IrapColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.OraCtrl_IrapColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.OraCtrl_IrapColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.OraCtrl_IrapColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Data_Sta_Irap takes up to 8 characters.
        ''' </summary>
        Public Property [Data_Sta_Irap]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.Data_Sta_IrapColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.Data_Sta_IrapColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.Data_Sta_IrapColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.Data_Sta_IrapColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Ora_Sta_Irap takes up to 6 characters.
        ''' </summary>
        Public Property [Ora_Sta_Irap]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.Ora_Sta_IrapColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.Ora_Sta_IrapColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.Ora_Sta_IrapColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.Ora_Sta_IrapColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' DatVarForn_Irap takes up to 8 characters.
        ''' </summary>
        Public Property [DatVarForn_Irap]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.DatVarForn_IrapColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.DatVarForn_IrapColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.DatVarForn_IrapColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.DatVarForn_IrapColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' OraVarForn_Irap takes up to 6 characters.
        ''' </summary>
        Public Property [OraVarForn_Irap]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.OraVarForn_IrapColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.OraVarForn_IrapColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.OraVarForn_IrapColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.OraVarForn_IrapColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' ScaForn holds one character.
        ''' </summary>
        Public Property [ScaForn]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.ScaFornColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.ScaFornColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.ScaFornColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.ScaFornColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' ScaForn_IRAP holds one character.
        ''' </summary>
        Public Property [ScaForn_IRAP]() As [String]
            Get
                Dim c As System.Data.DataColumn = dt750_101.ScaForn_IRAPColumn
                Dim objValue As Object = Me(c)
                Dim value As [String] = Me.GetFieldString(objValue, dt750_101.ScaForn_IRAPColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [String])
                Dim c As System.Data.DataColumn = dt750_101.ScaForn_IRAPColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.ScaForn_IRAPColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Int32 read through GetFieldInt. The table fills this column when the row is created.
        ''' Setting it replaces the generated number, and if the other four key values also match
        ''' another row's, the store throws ConstraintException.
        ''' </summary>
        Public Property [Sys_Identity]() As [Int32]
            Get
                Dim c As System.Data.DataColumn = dt750_101.Sys_IdentityColumn
                Dim objValue As Object = Me(c)
                Dim value As [Int32] = Me.GetFieldInt(objValue, dt750_101.Sys_IdentityColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [Int32])
                Dim c As System.Data.DataColumn = dt750_101.Sys_IdentityColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.Sys_IdentityColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Key column with no default, so it has to be set before the row is added; the primary key
        ''' forbids DBNull.
        ''' </summary>
        Public Property [Sys_ProcessId]() As [Int32]
            Get
                Dim c As System.Data.DataColumn = dt750_101.Sys_ProcessIdColumn
                Dim objValue As Object = Me(c)
                Dim value As [Int32] = Me.GetFieldInt(objValue, dt750_101.Sys_ProcessIdColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [Int32])
                Dim c As System.Data.DataColumn = dt750_101.Sys_ProcessIdColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.Sys_ProcessIdColumn.ColumnName)
                Me(c) = objValue
            End Set
        End Property

        ''' <summary>
        ''' Last key column and the last argument to FindByKey; like Sys_ProcessId, it needs a value
        ''' before the row is added.
        ''' </summary>
        Public Property [Sys_UserNumber]() As [Int32]
            Get
                Dim c As System.Data.DataColumn = dt750_101.Sys_UserNumberColumn
                Dim objValue As Object = Me(c)
                Dim value As [Int32] = Me.GetFieldInt(objValue, dt750_101.Sys_UserNumberColumn.ColumnName)
                Me(c) = objValue
                Return value
            End Get
            Set(ByVal Value As [Int32])
                Dim c As System.Data.DataColumn = dt750_101.Sys_UserNumberColumn
                Dim objValue As Object = Me(c)
                Me.SetField(objValue, Value, dt750_101.Sys_UserNumberColumn.ColumnName)
                ' As in every key setter, the store is checked against the constraint, so changing
                ' this value on an attached row can collide with another row's key.
                Me(c) = objValue
            End Set
        End Property

        '''' Fine-Proprietà ''''
    End Class

#End Region

End Class
