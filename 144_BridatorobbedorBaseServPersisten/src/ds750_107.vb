' Holds one typed table and its typed rows, built either from the column definitions in code or,
' on deserialization, from a stored XML schema merged into an empty typed table. In both paths the
' cached table field and the 38 cached column fields must be bound, by InitClass or by InitVars,
' before any row property is used, because every row accessor reaches its cell through those
' fields. Each row keeps a reference to its owning table and reads or writes cells through
' base-class helpers. A five-column unique key supports FindByKey, and three Int16 setters refuse
' values outside fixed lists.
Option Explicit On
Option Strict On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.IO

''' <summary>
''' Typed DataSet that holds the single table "750_107". Because of DebuggerStepThrough, stepping
''' into bridator members in the debugger steps over them.
''' </summary>
<Serializable(), System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_107 
    Inherits DataSetBase

    ''' <summary>
    ''' Typed reference to the same table held in Tables. InitClass sets it for a new instance, and
    ''' InitVars sets it after deserialization and Clone; the _750_107 property returns it.
    ''' </summary>
    Private dt750_107 As _750_107DataTable

    ''' <summary>
    ''' Builds the schema from code, not from a serialized schema, so a new instance always has the
    ''' table, its 38 columns and its unique key.
    ''' </summary>
    Public Sub New()
        MyBase.New
        InitClass()
    End Sub

    'Costruttore invocato in caso di deserializzazione
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' The schema string is stored under "XmlSchema". A stored Nothing sends construction down
        ' the InitClass branch, so the result then matches a newly constructed instance.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), System.String)
        If (Not (strSchema) Is Nothing) Then
            ' A scratch DataSet parses the schema only to supply the table definition, name and
            ' constraint setting, which are then copied onto this instance.
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader((New System.IO.StringReader(strSchema))))
            If (Not (ds.Tables("750_107")) Is Nothing) Then
                ' The typed table is built from the parsed table's name alone and starts with no
                ' columns. It is added before the Merge so that the Merge fills this typed
                ' instance instead of adding a plain DataTable of the same name.
                Me.Tables.Add(New _750_107DataTable(ds.Tables("750_107")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets the Merge copy the parsed columns into the typed table.
            ' InitVars must come after this step, because before the Merge the table has no
            ' columns to bind and every column field would stay Nothing.
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        ' Runs on both branches and only after the tables exist, so the serialized row data has a
        ' matching table to load into.
        Me.GetSerializationData(info, context)
    End Sub 

    
    ''' <summary>
    ''' Re-binds the cached table and bridator column fields by name. If the table is missing, the field
    ''' stays Nothing and nothing else happens.
    ''' </summary>
    Friend Sub InitVars()
        
        ' The cast throws InvalidCastException if a table named "750_107" exists but is a plain
        ' DataTable rather than the typed class.
        Me.dt750_107 = CType(Me.Tables("750_107"), _750_107DataTable)
        
        If Not (Me.dt750_107) Is Nothing Then
            ' Only the table knows its column names, so the column fields are rebound there, after
            ' the table reference itself is current.
            Me.dt750_107.InitVars
        End If
    End Sub 


    ''' <summary>
    ''' Used only by the parameterless constructor and by the deserialization branch that finds no
    ''' schema.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_107"
        ' With EnforceConstraints True the table's unique key is checked whenever rows are added
        ' or their key values change.
        Me.EnforceConstraints = true
        
        ' The table's parameterless constructor runs the table's own InitClass, so columns and key
        ' already exist when the table joins the DataSet.
        Me.dt750_107 = New _750_107DataTable()
        Me.Tables.Add(Me.dt750_107)
        
    End Sub 
    
    ''' <summary>
    ''' Returning False keeps the Tables collection out of designer serialization. On
    ''' deserialization this DataSet rebuilds bridator tables from the "XmlSchema" entry.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function 

    ''' <summary>
    ''' Relations are left out in the same way; the code here defines none.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function 
    
    ''' <summary>
    ''' Scans this DataSet's tables for one whose runtime type equals objtype and returns it as
    ''' DataTableBase.
    ''' </summary>
    Public Overloads Function GetTabellaByType(ByVal objtype as Type) as DataTableBase
        Dim objDataTable As DataTable
        For Each objDataTable in Me.Tables
            ' Runtime types are compared exactly, so a subclass of objtype does not match; the
            ' first match ends the scan. A matching table that does not derive from DataTableBase
            ' would make the cast throw.
            If Equals(objDataTable.GetType, objtype) Then Return CType(objDataTable, DataTableBase)
        Next
        ' Reached when no table matches, including when objtype is Nothing, since Equals with
        ' Nothing is False.
        Return Nothing
    End Function
    
    ''' <summary>
    ''' Returns the cached field, not a lookup in Tables, so it is Nothing whenever InitVars found
    ''' no table of that name.
    ''' </summary>
    Public ReadOnly Property _750_107() As _750_107DataTable
        Get
            Return Me.dt750_107
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The base Clone copies schema only, not rows, into a new instance of this class.
        Dim cln As ds750_107 = CType(MyBase.Clone, ds750_107)
        ' Rebinding makes the copy's typed accessors point at the copy's own table and columns
        ' rather than at fields left over from constructing it.
        cln.InitVars
        Return cln
    End Function
    
''' <summary>
''' Typed table for "750_107". Columns are created in InitClass or bound in InitVars and cached in
''' the dc fields. Every row accessor reaches bridator column through those fields.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_107DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' One cached column per table column, in the same order as InitClass adds them. Row
        ''' properties use these fields instead of looking columns up by name on every read and
        ''' write.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadreDic As System.Data.DataColumn
        Private dcChiavePadreCustom As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcTitolo As System.Data.DataColumn
        Private dcIstrCol2 As System.Data.DataColumn
        Private dcCodBene As System.Data.DataColumn
        Private dcDesBene As System.Data.DataColumn
        Private dcCodEst As System.Data.DataColumn
        Private dcPaeseEst As System.Data.DataColumn
        Private dcQuotaPos As System.Data.DataColumn
        Private dcCriterio As System.Data.DataColumn
        Private dcValIni As System.Data.DataColumn
        Private dcValFin As System.Data.DataColumn
        Private dcValMax As System.Data.DataColumn
        Private dcIstrCol14 As System.Data.DataColumn
        Private dcQuotaPart As System.Data.DataColumn
        Private dcCodFis As System.Data.DataColumn
        Private dcCodFisAltri1 As System.Data.DataColumn
        Private dcCodFisAltri2 As System.Data.DataColumn
        Private dcBarCFAltri As System.Data.DataColumn
        Private dcValMed As System.Data.DataColumn
        Private dcGGIVAFE As System.Data.DataColumn
        Private dcIVAFE As System.Data.DataColumn
        Private dcMesiIVIE As System.Data.DataColumn
        Private dcIVIE As System.Data.DataColumn
        Private dcCredImp As System.Data.DataColumn
        Private dcIVAFEDov As System.Data.DataColumn
        Private dcIVIEDov As System.Data.DataColumn
        Private dcSoloMonitor As System.Data.DataColumn
        Private dcIC As System.Data.DataColumn
        Private dcICDov As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn

        ''' <summary>
        ''' Used for a new table. InitClass runs first, so the columns exist before the base
        ''' properties below are set.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_107")
            Me.InitClass
            ' The same five base-class properties are set in both constructors. A change to one
            ' must be made in both, or a table rebuilt from a schema will differ from a new one.
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub 

        ''' <summary>
        ''' Used by the deserialization path. Only the table name is taken from the parsed table; no
        ''' columns are created here, so they must come from the later Merge and be bound by
        ''' InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub 

        ''' <summary>
        ''' A column name missing from Columns leaves bridator field Nothing. The matching row property
        ''' then fails on first use.
        ''' </summary>
        Friend Sub InitVars()
            
          
            ' Each name must match the string used in InitClass exactly, since a renamed column
            ' would bind in one path and not the other.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcTitolo = MyBase.Columns("Titolo")
            Me.dcIstrCol2 = MyBase.Columns("IstrCol2")
            Me.dcCodBene = MyBase.Columns("CodBene")
            Me.dcDesBene = MyBase.Columns("DesBene")
            Me.dcCodEst = MyBase.Columns("CodEst")
            Me.dcPaeseEst = MyBase.Columns("PaeseEst")
            Me.dcQuotaPos = MyBase.Columns("QuotaPos")
            Me.dcCriterio = MyBase.Columns("Criterio")
            Me.dcValIni = MyBase.Columns("ValIni")
            Me.dcValFin = MyBase.Columns("ValFin")
            Me.dcValMax = MyBase.Columns("ValMax")
            Me.dcIstrCol14 = MyBase.Columns("IstrCol14")
            Me.dcQuotaPart = MyBase.Columns("QuotaPart")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcCodFisAltri1 = MyBase.Columns("CodFisAltri1")
            Me.dcCodFisAltri2 = MyBase.Columns("CodFisAltri2")
            Me.dcBarCFAltri = MyBase.Columns("BarCFAltri")
            Me.dcValMed = MyBase.Columns("ValMed")
            Me.dcGGIVAFE = MyBase.Columns("GGIVAFE")
            Me.dcIVAFE = MyBase.Columns("IVAFE")
            Me.dcMesiIVIE = MyBase.Columns("MesiIVIE")
            Me.dcIVIE = MyBase.Columns("IVIE")
            Me.dcCredImp = MyBase.Columns("CredImp")
            Me.dcIVAFEDov = MyBase.Columns("IVAFEDov")
            Me.dcIVIEDov = MyBase.Columns("IVIEDov")
            Me.dcSoloMonitor = MyBase.Columns("SoloMonitor")
            Me.dcIC = MyBase.Columns("IC")
            Me.dcICDov = MyBase.Columns("ICDov")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub 

        ''' <summary>
        ''' Defines every column, its type and length, and the unique key. The order of Columns.Add
        ''' sets the column order used by the schema and by ItemArray.
        ''' </summary>
        Private Sub InitClass()
          
            ' String columns take MaxLength; assigning a longer string to the cell throws
            ' ArgumentException. For example, DesBene accepts up to 40 characters and rejects 41.
            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)

            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)

            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)

            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)

            Me.dcChiavePadreDic = New System.Data.DataColumn("ChiavePadreDic", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            ' The "PK" marker is metadata in ExtendedProperties only and does not by itself
            ' constrain values; only the three Chiave columns carry it, while the key below also
            ' covers Sys_NumArc and Sys_Identity.
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreDic)

            Me.dcChiavePadreCustom = New System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)

            Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveCustom)

            ' Titolo, Criterio, IstrCol14 and GGIVAFE are Int16, so their row properties read and
            ' write Short values, and the first three also have fixed value lists in their
            ' setters.
            Me.dcTitolo = New System.Data.DataColumn("Titolo", GetType(System.Int16), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTitolo)

            Me.dcIstrCol2 = New System.Data.DataColumn("IstrCol2", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcIstrCol2.MaxLength = 1
            MyBase.Columns.Add(Me.dcIstrCol2)

            Me.dcCodBene = New System.Data.DataColumn("CodBene", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcCodBene.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodBene)

            Me.dcDesBene = New System.Data.DataColumn("DesBene", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcDesBene.MaxLength = 40
            MyBase.Columns.Add(Me.dcDesBene)

            Me.dcCodEst = New System.Data.DataColumn("CodEst", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcCodEst.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodEst)

            Me.dcPaeseEst = New System.Data.DataColumn("PaeseEst", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcPaeseEst.MaxLength = 24
            MyBase.Columns.Add(Me.dcPaeseEst)

            ' QuotaPos and QuotaPart are the only Decimal columns; their row properties use
            ' GetFieldDec, while the Int64 columns use GetFieldlong.
            Me.dcQuotaPos = New System.Data.DataColumn("QuotaPos", GetType(System.Decimal), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQuotaPos)

            Me.dcCriterio = New System.Data.DataColumn("Criterio", GetType(System.Int16), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCriterio)

            ' Int64 columns map to the row properties typed Long, each with an overload that takes
            ' a bolNegative flag.
            Me.dcValIni = New System.Data.DataColumn("ValIni", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcValIni)

            Me.dcValFin = New System.Data.DataColumn("ValFin", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcValFin)

            Me.dcValMax = New System.Data.DataColumn("ValMax", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcValMax)

            Me.dcIstrCol14 = New System.Data.DataColumn("IstrCol14", GetType(System.Int16), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIstrCol14)

            Me.dcQuotaPart = New System.Data.DataColumn("QuotaPart", GetType(System.Decimal), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQuotaPart)

            Me.dcCodFis = New System.Data.DataColumn("CodFis", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcCodFis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFis)

            Me.dcCodFisAltri1 = New System.Data.DataColumn("CodFisAltri1", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcCodFisAltri1.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAltri1)

            Me.dcCodFisAltri2 = New System.Data.DataColumn("CodFisAltri2", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcCodFisAltri2.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAltri2)

            Me.dcBarCFAltri = New System.Data.DataColumn("BarCFAltri", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcBarCFAltri.MaxLength = 1
            MyBase.Columns.Add(Me.dcBarCFAltri)

            Me.dcValMed = New System.Data.DataColumn("ValMed", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcValMed)

            Me.dcGGIVAFE = New System.Data.DataColumn("GGIVAFE", GetType(System.Int16), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcGGIVAFE)

            Me.dcIVAFE = New System.Data.DataColumn("IVAFE", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIVAFE)

            Me.dcMesiIVIE = New System.Data.DataColumn("MesiIVIE", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcMesiIVIE.MaxLength = 2
            MyBase.Columns.Add(Me.dcMesiIVIE)

            Me.dcIVIE = New System.Data.DataColumn("IVIE", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIVIE)

            Me.dcCredImp = New System.Data.DataColumn("CredImp", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCredImp)

            Me.dcIVAFEDov = New System.Data.DataColumn("IVAFEDov", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIVAFEDov)

            Me.dcIVIEDov = New System.Data.DataColumn("IVIEDov", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIVIEDov)

            Me.dcSoloMonitor = New System.Data.DataColumn("SoloMonitor", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcSoloMonitor.MaxLength = 1
            MyBase.Columns.Add(Me.dcSoloMonitor)

            Me.dcIC = New System.Data.DataColumn("IC", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIC)

            Me.dcICDov = New System.Data.DataColumn("ICDov", GetType(System.Int64), nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcICDov)

            Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)

            ' Auto-increment with seed 1 and step 1 gives the first new row 1, the next 2, and so
            ' on, so new rows get distinct Sys_Identity values without the caller setting them.
            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
        
            ' Sys_NumDic has no default and does not allow DBNull, so a row added without setting
            ' it fails with NoNullAllowedException.
            Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' The final True makes these five columns the primary key, which also makes the three
            ' Chiave columns and Sys_NumArc non-nullable. Rows.Find and FindByKey depend on this
            ' key and bridator column order. Rows may share the Chiave and Sys_NumArc values as long as
            ' Sys_Identity differs.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_107", New System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, true))
        End Sub 
    
        ''' <summary>
        ''' Each Column property returns the cached field, so it follows whatever InitClass or the
        ''' last InitVars bound; row properties go through these properties rather than the fields.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property TitoloColumn() As System.Data.DataColumn
            Get
                Return Me.dcTitolo
            End Get
        End Property

        Public ReadOnly Property IstrCol2Column() As System.Data.DataColumn
            Get
                Return Me.dcIstrCol2
            End Get
        End Property

        Public ReadOnly Property CodBeneColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodBene
            End Get
        End Property

        Public ReadOnly Property DesBeneColumn() As System.Data.DataColumn
            Get
                Return Me.dcDesBene
            End Get
        End Property

        Public ReadOnly Property CodEstColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodEst
            End Get
        End Property

        Public ReadOnly Property PaeseEstColumn() As System.Data.DataColumn
            Get
                Return Me.dcPaeseEst
            End Get
        End Property

        Public ReadOnly Property QuotaPosColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaPos
            End Get
        End Property

        Public ReadOnly Property CriterioColumn() As System.Data.DataColumn
            Get
                Return Me.dcCriterio
            End Get
        End Property

        Public ReadOnly Property ValIniColumn() As System.Data.DataColumn
            Get
                Return Me.dcValIni
            End Get
        End Property

        Public ReadOnly Property ValFinColumn() As System.Data.DataColumn
            Get
                Return Me.dcValFin
            End Get
        End Property

        Public ReadOnly Property ValMaxColumn() As System.Data.DataColumn
            Get
                Return Me.dcValMax
            End Get
        End Property

        Public ReadOnly Property IstrCol14Column() As System.Data.DataColumn
            Get
                Return Me.dcIstrCol14
            End Get
        End Property

        Public ReadOnly Property QuotaPartColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaPart
            End Get
        End Property

        Public ReadOnly Property CodFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property

        Public ReadOnly Property CodFisAltri1Column() As System.Data.DataColumn
            Get
                Return Me.dcCodFisAltri1
            End Get
        End Property

        Public ReadOnly Property CodFisAltri2Column() As System.Data.DataColumn
            Get
                Return Me.dcCodFisAltri2
            End Get
        End Property

        Public ReadOnly Property BarCFAltriColumn() As System.Data.DataColumn
            Get
                Return Me.dcBarCFAltri
            End Get
        End Property

        Public ReadOnly Property ValMedColumn() As System.Data.DataColumn
            Get
                Return Me.dcValMed
            End Get
        End Property

        Public ReadOnly Property GGIVAFEColumn() As System.Data.DataColumn
            Get
                Return Me.dcGGIVAFE
            End Get
        End Property

        Public ReadOnly Property IVAFEColumn() As System.Data.DataColumn
            Get
                Return Me.dcIVAFE
            End Get
        End Property

        Public ReadOnly Property MesiIVIEColumn() As System.Data.DataColumn
            Get
                Return Me.dcMesiIVIE
            End Get
        End Property

        Public ReadOnly Property IVIEColumn() As System.Data.DataColumn
            Get
                Return Me.dcIVIE
            End Get
        End Property

        Public ReadOnly Property CredImpColumn() As System.Data.DataColumn
            Get
                Return Me.dcCredImp
            End Get
        End Property

        Public ReadOnly Property IVAFEDovColumn() As System.Data.DataColumn
            Get
                Return Me.dcIVAFEDov
            End Get
        End Property

        Public ReadOnly Property IVIEDovColumn() As System.Data.DataColumn
            Get
                Return Me.dcIVIEDov
            End Get
        End Property

        Public ReadOnly Property SoloMonitorColumn() As System.Data.DataColumn
            Get
                Return Me.dcSoloMonitor
            End Get
        End Property

        Public ReadOnly Property ICColumn() As System.Data.DataColumn
            Get
                Return Me.dcIC
            End Get
        End Property

        Public ReadOnly Property ICDovColumn() As System.Data.DataColumn
            Get
                Return Me.dcICDov
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted that are still waiting for
        ''' AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows directly. An index outside 0 to Count-1 raises IndexOutOfRangeException,
        ''' and a Deleted row is returned but bridator fields cannot be read.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_107Row
            Get
                Return CType(Me.Rows(index),_750_107Row)
            End Get
        End Property


        ''' <summary>
        ''' The base Clone copies columns and constraints into a new instance of this class, without
        ''' rows.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_107DataTable = CType(MyBase.Clone, _750_107DataTable)
            ' Without rebinding, the copy's column fields would not refer to its own columns, and
            ' typed rows of the copy would read through the wrong references.
            cln.InitVars
            Return cln
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast always succeeds. The row is detached
        ''' until Add_750_107Row, but it already carries defaults such as the next Sys_Identity
        ''' value.
        ''' </summary>
        Public Function New_750_107Row() As _750_107Row
            Return CType(Me.NewRow(),_750_107Row)
        End Function 

        Public Sub Remove_750_107Row(ByVal row As _750_107Row)
            ' Rows.Remove takes the row out completely instead of marking it Deleted, so no delete
            ' record remains in the table for later change processing.
            Me.Rows.Remove(row)
        End Sub 

        Public Sub Add_750_107Row(ByVal row As _750_107Row)
            ' Adding checks the unique key and the non-null columns: a second row with the same
            ' five key values throws ConstraintException, and a missing Sys_NumDic throws
            ' NoNullAllowedException.
            Me.Rows.Add(row)
        End Sub 

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Yields the rows as DataRow objects, including Deleted ones, so callers cast each
            ' item to _750_107Row and check RowState before reading fields.
            Return Me.Rows.GetEnumerator
        End Function 

        ''' <summary>
        ''' DataTable calls this for every row it creates, by NewRow or by loading data, which is
        ''' what makes every cast to _750_107Row in this class valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_107Row(builder)
        End Function 

        Protected Overrides Function GetRowType() As System.Type
            ' Lets DataTable create arrays and rows of the typed class when it copies or imports
            ' rows.
            Return GetType(_750_107Row)
        End Function

        ''' <summary>
        ''' Argument order must match the key order in InitClass. Returns Nothing when no row
        ''' matches. Sys_Identity is passed as Int32 to match bridator column type.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As System.String, ByVal ChiavePadreCustom As System.String, ByVal ChiaveCustom As System.String, ByVal Sys_NumArc As System.String, ByVal Sys_Identity As Int32) As _750_107Row
            ' Rows.Find matches the values against the primary key in key order, so FindByKey("A",
            ' "B", "C", "D", 3) finds only the row whose five key cells equal those values
            ' exactly.
            Return CType(Me.Rows.Find(New Object() { ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}),_750_107Row)
        End Function
    End Class

''' <summary>
''' Typed row. Every property reaches bridator column through the owning table's cached fields, so that
''' table must have run InitClass or InitVars first.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_107Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Owning table, cached once when the row is built; every property reads its column through
        ''' it.
        ''' </summary>
        Private dt750_107 As _750_107DataTable

        ''' <summary>
        ''' DataTable calls this through NewRowFromBuilder; the builder already links the row to its
        ''' table, so MyBase.Table is set by the time it is cached.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_107 = CType(MyBase.Table, _750_107DataTable)
        End Sub 

        
        Public Property FLAG() As String
            Get
                ' Each getter reads the cell through the DataRow indexer before handing the value
                ' and the column name to the base helper, so a Deleted or detached-and-removed row
                ' throws here.
                Return Me.GetFieldString(Me(Me.dt750_107.FLAGColumn), Me.dt750_107.FLAGColumn.ColumnName)
            End Get
            Set
                ' Each setter passes the current cell value, the new value and the column name to
                ' the base SetField of the column's type.
                Me.SetField(Of String)(Me(Me.dt750_107.FLAGColumn), value, Me.dt750_107.FLAGColumn.ColumnName)
            End Set
        End Property


        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.DatVarColumn), Me.dt750_107.DatVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.DatVarColumn), value, Me.dt750_107.DatVarColumn.ColumnName)
            End Set
        End Property


        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.OraVarColumn), Me.dt750_107.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.OraVarColumn), value, Me.dt750_107.OraVarColumn.ColumnName)
            End Set
        End Property


        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.FlagEditColumn), Me.dt750_107.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.FlagEditColumn), value, Me.dt750_107.FlagEditColumn.ColumnName)
            End Set
        End Property


        Public Property ChiavePadreDic() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.ChiavePadreDicColumn), Me.dt750_107.ChiavePadreDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.ChiavePadreDicColumn), value, Me.dt750_107.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property


        Public Property ChiavePadreCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.ChiavePadreCustomColumn), Me.dt750_107.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.ChiavePadreCustomColumn), value, Me.dt750_107.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property


        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.ChiaveCustomColumn), Me.dt750_107.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.ChiaveCustomColumn), value, Me.dt750_107.ChiaveCustomColumn.ColumnName)
            End Set
        End Property


        Public Property Titolo() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_107.TitoloColumn), Me.dt750_107.TitoloColumn.ColumnName)
            End Get
            Set
                'Combo colonna CurElenco nel dizionario dati variabile LstValori='0|1|2|3|4|5'
                If  not "0|1|2|3|4|5".Contains(value.ToString) Then
                    ' Int16.ToString never contains "|", so only a single digit found in the list
                    ' passes: 3 passes, while 7, 12 or -1 show this message and leave the cell
                    ' unchanged.
                    MsgBox(string.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Titolo della tabella 750_107", value.ToString))
                    ' Leaving the setter here means the caller gets no exception and the rejected
                    ' value is simply dropped.
                    Exit Property 
                End If 
                ' Only values 0 to 5 reach this write; writing through the DataRow indexer or the
                ' column directly skips this check.
                Me.SetField(Of Int16)(Me(Me.dt750_107.TitoloColumn), value, Me.dt750_107.TitoloColumn.ColumnName)
            End Set
        End Property


        Public Property IstrCol2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.IstrCol2Column), Me.dt750_107.IstrCol2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.IstrCol2Column), value, Me.dt750_107.IstrCol2Column.ColumnName)
            End Set
        End Property


        Public Property CodBene() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.CodBeneColumn), Me.dt750_107.CodBeneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.CodBeneColumn), value, Me.dt750_107.CodBeneColumn.ColumnName)
            End Set
        End Property


        Public Property DesBene() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.DesBeneColumn), Me.dt750_107.DesBeneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.DesBeneColumn), value, Me.dt750_107.DesBeneColumn.ColumnName)
            End Set
        End Property


        Public Property CodEst() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.CodEstColumn), Me.dt750_107.CodEstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.CodEstColumn), value, Me.dt750_107.CodEstColumn.ColumnName)
            End Set
        End Property


        Public Property PaeseEst() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.PaeseEstColumn), Me.dt750_107.PaeseEstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.PaeseEstColumn), value, Me.dt750_107.PaeseEstColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The property without an argument is the same as the overload below called with False.
        ''' </summary>
        Public Property QuotaPos() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_107.QuotaPosColumn), Me.dt750_107.QuotaPosColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_107.QuotaPosColumn), value, Me.dt750_107.QuotaPosColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Passes the caller's bolNegative flag to GetFieldDec; it differs from QuotaPos only in
        ''' that flag.
        ''' </summary>
        Public ReadOnly Property QuotaPos(byval bolNegative as boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_107.QuotaPosColumn), Me.dt750_107.QuotaPosColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property Criterio() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_107.CriterioColumn), Me.dt750_107.CriterioColumn.ColumnName)
            End Get
            Set
                'Combo colonna CurElenco nel dizionario dati variabile LstValori='0|1|2|3|4|5|6'
                If  not "0|1|2|3|4|5|6".Contains(value.ToString) Then
                    ' Same list check as Titolo with one more entry: 0 to 6 pass, and 7 or any
                    ' other value shows this message and leaves the cell unchanged.
                    MsgBox(string.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Criterio della tabella 750_107", value.ToString))
                    Exit Property 
                End If 
                ' Only values 0 to 6 reach this write; writes made by other paths are not checked.
                Me.SetField(Of Int16)(Me(Me.dt750_107.CriterioColumn), value, Me.dt750_107.CriterioColumn.ColumnName)
            End Set
        End Property


        Public Property ValIni() As long
            Get
                ' Like the Decimal properties, each Long property passes False here and has a
                ' read-only overload that passes the caller's flag instead.
                Return Me.GetFieldlong(Me(Me.dt750_107.ValIniColumn), Me.dt750_107.ValIniColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.ValIniColumn), value, Me.dt750_107.ValIniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValIni(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ValIniColumn), Me.dt750_107.ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ValFin() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ValFinColumn), Me.dt750_107.ValFinColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.ValFinColumn), value, Me.dt750_107.ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValFin(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ValFinColumn), Me.dt750_107.ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ValMax() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ValMaxColumn), Me.dt750_107.ValMaxColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.ValMaxColumn), value, Me.dt750_107.ValMaxColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValMax(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ValMaxColumn), Me.dt750_107.ValMaxColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property IstrCol14() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_107.IstrCol14Column), Me.dt750_107.IstrCol14Column.ColumnName)
            End Get
            Set
                'Combo colonna CurElenco nel dizionario dati variabile LstValori='0|1|2|3|4|5'
                If  not "0|1|2|3|4|5".Contains(value.ToString) Then
                    ' Same list as Titolo: values 0 to 5 pass, anything else shows this message
                    ' and leaves the cell unchanged.
                    MsgBox(string.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IstrCol14 della tabella 750_107", value.ToString))
                    Exit Property 
                End If 
                ' Only values 0 to 5 reach this write.
                Me.SetField(Of Int16)(Me(Me.dt750_107.IstrCol14Column), value, Me.dt750_107.IstrCol14Column.ColumnName)
            End Set
        End Property


        Public Property QuotaPart() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_107.QuotaPartColumn), Me.dt750_107.QuotaPartColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_107.QuotaPartColumn), value, Me.dt750_107.QuotaPartColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaPart(byval bolNegative as boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_107.QuotaPartColumn), Me.dt750_107.QuotaPartColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property CodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.CodFisColumn), Me.dt750_107.CodFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.CodFisColumn), value, Me.dt750_107.CodFisColumn.ColumnName)
            End Set
        End Property


        Public Property CodFisAltri1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.CodFisAltri1Column), Me.dt750_107.CodFisAltri1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.CodFisAltri1Column), value, Me.dt750_107.CodFisAltri1Column.ColumnName)
            End Set
        End Property


        Public Property CodFisAltri2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.CodFisAltri2Column), Me.dt750_107.CodFisAltri2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.CodFisAltri2Column), value, Me.dt750_107.CodFisAltri2Column.ColumnName)
            End Set
        End Property


        Public Property BarCFAltri() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.BarCFAltriColumn), Me.dt750_107.BarCFAltriColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.BarCFAltriColumn), value, Me.dt750_107.BarCFAltriColumn.ColumnName)
            End Set
        End Property


        Public Property ValMed() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ValMedColumn), Me.dt750_107.ValMedColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.ValMedColumn), value, Me.dt750_107.ValMedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValMed(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ValMedColumn), Me.dt750_107.ValMedColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Unlike the other three Int16 properties, GGIVAFE has no value list and accepts any
        ''' Short.
        ''' </summary>
        Public Property GGIVAFE() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_107.GGIVAFEColumn), Me.dt750_107.GGIVAFEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Int16)(Me(Me.dt750_107.GGIVAFEColumn), value, Me.dt750_107.GGIVAFEColumn.ColumnName)
            End Set
        End Property


        Public Property IVAFE() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.IVAFEColumn), Me.dt750_107.IVAFEColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.IVAFEColumn), value, Me.dt750_107.IVAFEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IVAFE(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.IVAFEColumn), Me.dt750_107.IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property MesiIVIE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.MesiIVIEColumn), Me.dt750_107.MesiIVIEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.MesiIVIEColumn), value, Me.dt750_107.MesiIVIEColumn.ColumnName)
            End Set
        End Property


        Public Property IVIE() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.IVIEColumn), Me.dt750_107.IVIEColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.IVIEColumn), value, Me.dt750_107.IVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IVIE(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.IVIEColumn), Me.dt750_107.IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property CredImp() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.CredImpColumn), Me.dt750_107.CredImpColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.CredImpColumn), value, Me.dt750_107.CredImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredImp(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.CredImpColumn), Me.dt750_107.CredImpColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property IVAFEDov() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.IVAFEDovColumn), Me.dt750_107.IVAFEDovColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.IVAFEDovColumn), value, Me.dt750_107.IVAFEDovColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IVAFEDov(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.IVAFEDovColumn), Me.dt750_107.IVAFEDovColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property IVIEDov() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.IVIEDovColumn), Me.dt750_107.IVIEDovColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.IVIEDovColumn), value, Me.dt750_107.IVIEDovColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IVIEDov(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.IVIEDovColumn), Me.dt750_107.IVIEDovColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property SoloMonitor() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.SoloMonitorColumn), Me.dt750_107.SoloMonitorColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.SoloMonitorColumn), value, Me.dt750_107.SoloMonitorColumn.ColumnName)
            End Set
        End Property


        Public Property IC() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ICColumn), Me.dt750_107.ICColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.ICColumn), value, Me.dt750_107.ICColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IC(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ICColumn), Me.dt750_107.ICColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ICDov() As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ICDovColumn), Me.dt750_107.ICDovColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_107.ICDovColumn), value, Me.dt750_107.ICDovColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ICDov(byval bolNegative as boolean) As long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_107.ICDovColumn), Me.dt750_107.ICDovColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Part of the unique key; setting it on a row already in the table to the key of another
        ''' row throws ConstraintException.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_107.Sys_NumArcColumn), Me.dt750_107.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_107.Sys_NumArcColumn), value, Me.dt750_107.Sys_NumArcColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Normally filled by the column's auto-increment; assigning a value replaces it, and since
        ''' it is part of the key, a duplicate key on a row in the table throws ConstraintException.
        ''' </summary>
        Public Property Sys_Identity() As Int32
            Get
                Return Me.GetFieldInt(Me(Me.dt750_107.Sys_IdentityColumn), Me.dt750_107.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Int32)(Me(Me.dt750_107.Sys_IdentityColumn), value, Me.dt750_107.Sys_IdentityColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Must be set before the row is added, because the column refuses DBNull and has no
        ''' default.
        ''' </summary>
        Public Property Sys_NumDic() As Int32
            Get
                Return Me.GetFieldInt(Me(Me.dt750_107.Sys_NumDicColumn), Me.dt750_107.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Int32)(Me(Me.dt750_107.Sys_NumDicColumn), value, Me.dt750_107.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
