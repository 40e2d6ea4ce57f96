' Defines a typed DataSet with one typed table, "750_358", whose rows expose many String, Short,
' Long and Integer fields through typed properties. A set is built in one of two ways. The
' parameterless constructor creates the table through InitClass. The serialization constructor
' rebuilds the table from an embedded XML schema string and merges that schema in. After either
' path, InitVars points the set's table field, and through it the table's column fields, at the
' objects actually held in the collections; both Clone methods repeat that step for copies. Row
' properties read and write cells through the base GetField and SetField helpers, passing the
' column name along.
Option Explicit On
Option Strict Off

Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.IO
Imports Bridator.Framework.Base.Serv_DefBase
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections
Imports System.Collections.Generic


<Serializable(), _
DebuggerStepThrough()> _
Partial Public Class ds750_358
    Inherits DataSetBase


#Region " Constructor "

    ''' <summary>
    ''' Builds a fresh, empty set. InitClass names it, turns on constraint checking and adds one
    ''' typed table, so _750_358 returns a table as soon as this constructor returns. The
    ''' deserialization constructor takes another route and reaches InitClass only when the stream's
    ''' schema entry is Nothing.
    ''' </summary>
    Public Sub New()

        ' InitClass is the only setup this constructor does, so the set has exactly one table and
        ' no relations until a caller adds more.
        InitClass()

    End Sub

#End Region


#Region " Deserialization constructor "

    ''' <summary>
    ''' Rebuilds the set from a serialized stream. The "XmlSchema" entry must exist, because
    ''' GetValue throws when the key is missing. Only bridator value may be Nothing.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

        'Verify schema match
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)

        ' A stream whose "XmlSchema" entry holds Nothing takes the Else branch and gets the same
        ' default table as a fresh set. Any non-Nothing string takes the schema branch and is
        ' parsed as XML, even one that describes other tables, so malformed text throws from
        ' ReadXmlSchema before any table is added.
        If Not strSchema Is Nothing Then

            'Standard
            Dim ds As New DataSet
            ' The schema is read into a throwaway DataSet rather than into Me, so only what is
            ' copied below reaches this set: the typed table shell, the name, the constraint
            ' switch, and whatever Merge carries over. ReadXmlSchema loads structure only, so this
            ' temporary set holds no rows.
            ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            ' The typed shell must be in Tables before Merge runs. Merge matches tables by name,
            ' so with the shell present the schema's columns land inside the typed table. Without
            ' it, Merge would add a plain DataTable named "750_358", and the cast in InitVars
            ' would then throw. When the schema has no such table, nothing is added here and
            ' InitVars leaves the field Nothing.
            If Not ds.Tables("750_358") Is Nothing Then Me.Tables.Add(New _750_358DataTable(ds.Tables("750_358")))

            ' Taken from the parsed schema rather than set to "ds750_358", so a set rebuilt from a
            ' stream keeps whatever name the stream carried.
            Me.DataSetName = ds.DataSetName
            ' Copied before Merge, so the keys and constraints merged in next are enforced, or
            ' not, as the serialized set's flag says.
            Me.EnforceConstraints = ds.EnforceConstraints

            ' With preserveChanges False and MissingSchemaAction.Add, Merge copies every column,
            ' table and constraint in the schema that this set lacks. Because the source set has
            ' no rows, this call moves structure only. Extra tables in the schema arrive as
            ' whatever type Merge creates for them, not as typed tables.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Runs after Merge, because only then does the typed table hold its columns. Calling
            ' it before Merge would bind the table's column fields while the table was still
            ' empty.
            Me.InitVars()

        Else
            'Derivata
            Me.InitClass()
        End If

        ' Called on both branches, and only after the table is in place, so whatever the base
        ' restores from info finds this set's typed table already in Tables.
        Me.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Rebinds the cached table field by looking the table up by name in Tables, then forwards to
    ''' the table's own InitVars. Deserialization and Clone both depend on it, because the table
    ''' object in Tables can differ from the one the field held, and the _750_358 property reads
    ''' only the field.
    ''' </summary>
    Friend Sub InitVars()


        ' CType on a missing table yields Nothing, and the next line tolerates that. A table named
        ' "750_358" that is not a _750_358DataTable, such as a plain table created by Merge, makes
        ' this cast throw InvalidCastException instead.
        Me.dt750_358 = CType(Me.Tables("750_358"), _750_358DataTable)
        ' When the table is absent, the table's InitVars is skipped, so construction still
        ' finishes and _750_358 returns Nothing afterwards.
        If Not Me.dt750_358 Is Nothing Then Me.dt750_358.InitVars()

    End Sub

#End Region


#Region " Private "

    ''' <summary>
    ''' Default setup, used for a fresh set or for a stream without a schema. It creates exactly one
    ''' table through the typed table's parameterless constructor, which also runs that table's own
    ''' InitClass.
    ''' </summary>
    Private Sub InitClass()

        ' DataSetName is the root element name that WriteXml writes and ReadXml expects. XML
        ' written from a fresh set therefore starts with this element, while the deserialization
        ' branch takes the name from the schema instead.
        Me.DataSetName = "ds750_358"
        ' With constraints enforced, adding a row whose primary key, if the table defines one,
        ' matches an existing row raises ConstraintException at the moment of the add.
        Me.EnforceConstraints = True

        ' The parameterless table constructor is used because it runs the table's InitClass. The
        ' constructor that takes a DataTable skips InitClass, and on this path no Merge follows to
        ' supply columns, so the table would stay empty.
        Me.dt750_358 = New _750_358DataTable

        ' The field is assigned first and the same object is then added, so _750_358 and
        ' Tables("750_358") return one and the same table right after this call.
        Me.Tables.Add(Me.dt750_358)

    End Sub

#End Region


    ''' <summary>
    ''' Returning False tells design-time serialization not to persist the Tables collection. The
    ''' typed table is recreated by the constructors instead of being written out as collection
    ''' contents.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' The same rule applies to Relations: design-time serialization skips them. The set's
    ''' InitClass adds no relation, so any relation can arrive only through the merged schema or a
    ''' caller.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Scans Tables in collection order and returns the first table whose runtime type equals
    ''' objtype exactly; a base type does not match a derived table. For example,
    ''' GetType(_750_358DataTable) returns the typed table, while GetType(DataTableBase) returns
    ''' Nothing even though the typed table inherits from it. Passing Nothing also returns Nothing,
    ''' because no table's type equals Nothing.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

        ' Iterates the live Tables collection. After InitClass the loop makes at most one
        ' comparison, but after a schema merge any extra tables are compared too, in the order
        ' Merge added them.
        For Each tmp As DataTable In Me.Tables

            ' Object.Equals on two Type objects is an exact type comparison, so a class derived
            ' from _750_358DataTable would not match GetType(_750_358DataTable).
            If Object.Equals(tmp.GetType, objtype) Then

                ' The cast fails only when objtype is not a DataTableBase type, for instance
                ' GetType(DataTable) matching a plain table that Merge added during
                ' deserialization. That call throws InvalidCastException rather than returning
                ' Nothing.
                Return CType(tmp, DataTableBase)

            End If

        Next

        ' Reached when no table's type matches, including when Tables is empty.
        Return Nothing

    End Function



#Region " Tables "
    '----------------------------------------------
    Public ReadOnly Property _750_358() As _750_358DataTable
        Get
            ' Returns the cached field, not a lookup in Tables, so the value is current only after
            ' InitClass or InitVars has run. After deserialization from a schema that lacks the
            ' table, it returns Nothing.
            Return Me.dt750_358
        End Get
    End Property
    '----------------------------------------------
#End Region


    ''' <summary>
    ''' Assigned by InitClass and by InitVars. Each path points it at the table that is actually in
    ''' this set's Tables at that moment.
    ''' </summary>
    Private dt750_358 As _750_358DataTable


    Public Overrides Function Clone() As DataSet

        ' The base clone creates an instance of this same type, so the cast holds. That new
        ' instance gets bridator tables rebuilt.
        Dim cln As ds750_358 = CType(MyBase.Clone(), ds750_358)
        ' InitVars looks the table up by name in the clone's own Tables, so the clone's _750_358
        ' returns the table the clone holds after the base copy, not one left over from the
        ' clone's constructor.
        cln.InitVars()
        Return cln

    End Function


#Region " Metodi "

    <DebuggerStepThrough()> _
    Partial Public Class _750_358DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' Creates the table with bridator columns under the fixed name "750_358". This name must match
        ''' the one used by the data set's InitVars and the deserialization check. The database name
        ''' and the year go together, so change them as a pair.
        ''' </summary>
        Friend Sub New()

            MyBase.New("750_358")

            ' InitClass runs here before the fixed settings, so whatever columns it sets up
            ' already exist when those settings are assigned. The sibling constructor assigns the
            ' same settings without it.
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Takes only the name from the given table and adds no columns of bridator own. During
        ''' deserialization the columns are added afterwards by the Merge. Bridator settings must stay in
        ''' step with the default constructor.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)

            ' table must not be Nothing, because TableName is read from it first; a Nothing
            ' argument throws NullReferenceException. The deserialization constructor calls this
            ' only after checking that the parsed schema has the table. Columns, rows and
            ' constraints of the argument are not copied.
            MyBase.New(table.TableName)

            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

    End Class


#End Region


End Class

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
                ' Returns the cached field directly, with no name lookup. The row properties call
                ' these accessors on every get and set, once for the cell and once for ColumnName.
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                ' First of the five values FindByKey passes to Rows.Find, in the order
                ' ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber. The table's
                ' primary key must list its columns in that same order for FindByKey to match
                ' anything.
                Return Me.dcChiavePadre
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                ' Second key part. FindByKey passes it as a String, and Rows.Find converts each
                ' value to its key column's type before comparing, so the column's DataType
                ' decides how this string is matched.
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                ' Third key part. Together with ChiavePadre and ChiaveCustom it forms the String
                ' half of the key. The two Integer parts come last.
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
                ' Like G41_Art167, this column is read through GetFieldShort and has no flagged
                ' overload. Its setter accepts only a Short, so values outside -32768 to 32767
                ' cannot be written through the property.
                Return Me.dcG1_CausaEsclStudi
            End Get
        End Property
        
        Public ReadOnly Property G2_RicArt85_c1Column() As DataColumn
            Get
                ' Long-valued columns such as this one are paired in the row class with a
                ' read-only overload that takes bolNegative. Both overloads read this same column,
                ' so there is one cell per property name, not one per overload.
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
                ' The declared G10 column properties have no VarAumVal column for suffixes 03, 08,
                ' 09, 10, 11 and 99. In declaration order, those codes are followed by named
                ' amounts such as G10_AlloggiSociali or G10_UtiliSoggEstero instead. The suffixes
                ' also skip numbers, for example 05 and 07, so code that loops over suffixes
                ' cannot assume every CodNN or ValNN column exists.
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
        
        ''' <summary>
        ''' The G22 list follows the same pattern as G10. Codes 01, 08, 14, 15, 23 and 25 have no
        ''' VarDimVal of the same number and are followed by named amounts such as G22_DedAttAgrit,
        ''' G22_TotSpeRapp, G22_IrapVirtuale10, G22_IrapDipendente, G22_ImuDed and G22_DedRinno. The
        ''' numbering skips 18, 30 to 33, 39 and 48, and pairs 49 and 50 are declared after the G41
        ''' block.
        ''' </summary>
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
        
        ''' <summary>
        ''' Pair 49 is declared after the G41 columns rather than beside the other G22 pairs.
        ''' Lookups through these properties go by field, so where the declaration sits has no
        ''' effect on which column is returned.
        ''' </summary>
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
        
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                ' Not one of the values FindByKey passes, so a row cannot be found by its identity
                ' through FindByKey; finding it by identity takes a scan or Select.
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
            Get
                ' Fourth key part. FindByKey passes an Integer for it, and the row class reads and
                ' writes it through the GetFieldInt and SetField overloads that take the column
                ' itself, not a cell value plus a name.
                Return Me.dcSys_ProcessId
            End Get
        End Property
        
        Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
            Get
                ' Last key part. Two rows that agree on the three Chiave strings and on
                ' Sys_ProcessId are still different keys when this differs: ("P", "C", "M", 7, 1)
                ' and ("P", "C", "M", 7, 2) can both exist with constraints enforced.
                Return Me.dcSys_UserNumber
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in Rows, including rows marked Deleted and not yet accepted.
                ' The count can therefore exceed the number of rows whose typed properties can be
                ' read, since reading a Deleted row through its properties throws.
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_358Row
            Get
                ' Valid indexes run from 0 to Count - 1. With 3 rows, Item(3) throws
                ' IndexOutOfRangeException from the Rows indexer. The cast holds for every row
                ' this table created, because NewRowFromBuilder builds each one as a _750_358Row.
                Return CType(Me.Rows(index),_750_358Row)
            End Get
        End Property
        
        ''' <summary>
        ''' The copy gets this table's schema but none of bridator rows.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            ' The base creates the copy through this table's constructor, so the cast holds.
            ' InitVars then points the copy's column fields at the copy's own columns, after the
            ' base has copied the schema in.
            Dim cln As _750_358DataTable = CType(MyBase.Clone,_750_358DataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The new row is detached and filled with column defaults. It is not counted or found by
        ''' FindByKey until Add_750_358Row attaches it. Bridator key fields must be set before that call,
        ''' or the add can clash with the key of another row.
        ''' </summary>
        Public Function New_750_358Row() As _750_358Row
            ' NewRow goes through NewRowFromBuilder below, which is why the result can be cast to
            ' _750_358Row without a check. The row is not in Rows, so Count stays unchanged.
            Return CType(Me.NewRow,_750_358Row)
        End Function
        
        Public Sub Remove_750_358Row(ByVal row As _750_358Row)
            ' Rows.Remove takes the row out at once and leaves no Deleted state behind, so a later
            ' change scan does not report it as a deletion. A row that is not in this table's Rows
            ' makes the call throw. The removed row becomes detached.
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_358Row(ByVal row As _750_358Row)
            ' Attaches a row made by New_750_358Row. A row already in a table, this one or
            ' another, makes Rows.Add throw ArgumentException, so a row from another table has to
            ' be copied, for example with ImportRow, rather than added.
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As IEnumerator _
                    Implements IEnumerable.GetEnumerator
            ' Gives the table itself For Each support by handing out the Rows enumerator. For Each
            ' row As _750_358Row In table therefore visits the same rows, Deleted ones included,
            ' as Item(0) through Item(Count - 1).
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Every row the table makes, through NewRow or through Rows.Add with an array of
            ' values, is created here. Each row therefore caches its table as a _750_358DataTable
            ' in its own constructor.
            Return New _750_358Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As System.Type
            ' Must name the same class that NewRowFromBuilder creates. Changing one without the
            ' other would break the match between the reported row type and the rows actually
            ' built.
            Return GetType(_750_358Row)
        End Function
        
        Public Function FindByKey(ChiavePadre As String, ChiaveCustom As String, ChiaveMov As String, Sys_ProcessId As Integer, Sys_UserNumber As Integer) As _750_358Row
            ' Rows.Find needs a primary key made of these five columns in this order. With no
            ' primary key it throws MissingPrimaryKeyException, and with a key of a different
            ' length it throws ArgumentException. No match returns Nothing, which the cast passes
            ' through. For example, FindByKey("P", "C", "M", 7, 1) returns the row whose five key
            ' cells hold exactly those values, or Nothing.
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
        ''' Called only through NewRowFromBuilder. The base constructor takes the table from the
        ''' builder, and the table is then cached typed, so every property below reaches its column
        ''' through this one field instead of casting Me.Table each time.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_358 = CType(Me.Table,_750_358DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                ' Me(column) reads the cell before GetFieldString is called. On a row in Deleted
                ' state, the getter therefore throws DeletedRowInaccessibleException from the
                ' indexer itself, whatever GetFieldString would do with the value.
                Return Me.GetFieldString(Me(Me.dt750_358.FLAGColumn), Me.dt750_358.FLAGColumn.ColumnName)
            End Get
            Set
                ' The setter hands SetField the cell's present value, the new value and the column
                ' name. What is finally stored, and how Nothing is handled, is decided inside
                ' SetField, not here.
                Me.SetField(Me(Me.dt750_358.FLAGColumn), value, Me.dt750_358.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                ' Part of the FindByKey key. Changing it on an attached row changes that row's
                ' key, and with constraints enforced a value that makes the key equal another
                ' row's raises ConstraintException.
                Return Me.GetFieldString(Me(Me.dt750_358.ChiavePadreColumn), Me.dt750_358.ChiavePadreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_358.ChiavePadreColumn), value, Me.dt750_358.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.ChiaveCustomColumn), Me.dt750_358.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_358.ChiaveCustomColumn), value, Me.dt750_358.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_358
    Inherits DataSetBase

    Partial Public Class _750_358Row : Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property ChiaveMov As String
            Get
                ' Third of the five key values FindByKey uses. It is read through the same
                ' GetFieldString path as the other two Chiave strings, so all three behave alike
                ' on empty cells.
                Return GetFieldString(Me(dt750_358.ChiaveMovColumn), dt750_358.ChiaveMovColumn.ColumnName)
            End Get
            Set(value As String)
                ' Writes go through the base SetField with the column name, so every property in
                ' this row stores bridator value the same way, whatever bridator type.
                SetField(Me(dt750_358.ChiaveMovColumn), value, dt750_358.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property BarArt As String
            Get
                Return GetFieldString(Me(dt750_358.BarArtColumn), dt750_358.BarArtColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.BarArtColumn), value, dt750_358.BarArtColumn.ColumnName)
            End Set
        End Property

        Public Property G1_Codif As String
            Get
                Return GetFieldString(Me(dt750_358.G1_CodifColumn), dt750_358.G1_CodifColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G1_CodifColumn), value, dt750_358.G1_CodifColumn.ColumnName)
            End Set
        End Property

        Public Property G1_CausaEsclStudi As Short
            Get
                ' Read through GetFieldShort, so the result is always a Short, whatever the
                ' column's own DataType. G41_Art167 follows the same pattern.
                Return GetFieldShort(Me(dt750_358.G1_CausaEsclStudiColumn), dt750_358.G1_CausaEsclStudiColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_358.G1_CausaEsclStudiColumn), value, dt750_358.G1_CausaEsclStudiColumn.ColumnName)
            End Set
        End Property

        Public Property G2_RicArt85_c1 As Long
            Get
                ' This getter calls the two-argument GetFieldlong, while later parts of the row
                ' class pass False as an explicit third argument. Any difference between the two
                ' calls is decided by GetFieldlong.
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_c1Column), dt750_358.G2_RicArt85_c1Column.ColumnName)
            End Get
            Set(value As Long)
                ' Long covers the full Int64 range, so a value such as 3000000000, beyond Integer,
                ' passes through the property unchanged to SetField. Whether the column itself can
                ' hold it depends on its DataType.
                SetField(Me(dt750_358.G2_RicArt85_c1Column), value, dt750_358.G2_RicArt85_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G2_RicArt85_c1(bolNegative As Boolean) As Long
            Get
                ' Chosen when an argument is given, as in row.G2_RicArt85_c1(True). It reads the
                ' same cell as the parameterless property and hands the flag to GetFieldlong.
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_c1Column), dt750_358.G2_RicArt85_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G2_RicArt85_Agrit As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_AgritColumn), dt750_358.G2_RicArt85_AgritColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G2_RicArt85_AgritColumn), value, dt750_358.G2_RicArt85_AgritColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G2_RicArt85_Agrit(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_AgritColumn), dt750_358.G2_RicArt85_AgritColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G2_RicArt85_Enotu As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_EnotuColumn), dt750_358.G2_RicArt85_EnotuColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G2_RicArt85_EnotuColumn), value, dt750_358.G2_RicArt85_EnotuColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G2_RicArt85_Enotu(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_EnotuColumn), dt750_358.G2_RicArt85_EnotuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G2_RicaviRinno As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicaviRinnoColumn), dt750_358.G2_RicaviRinnoColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G2_RicaviRinnoColumn), value, dt750_358.G2_RicaviRinnoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G2_RicaviRinno(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicaviRinnoColumn), dt750_358.G2_RicaviRinnoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G2_RicArt85_c2 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_c2Column), dt750_358.G2_RicArt85_c2Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G2_RicArt85_c2Column), value, dt750_358.G2_RicArt85_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G2_RicArt85_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_c2Column), dt750_358.G2_RicArt85_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G3_AltriRicavi As Long
            Get
                Return GetFieldlong(Me(dt750_358.G3_AltriRicaviColumn), dt750_358.G3_AltriRicaviColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G3_AltriRicaviColumn), value, dt750_358.G3_AltriRicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G3_AltriRicavi(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G3_AltriRicaviColumn), dt750_358.G3_AltriRicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G5_AdegParStudi As Long
            Get
                Return GetFieldlong(Me(dt750_358.G5_AdegParStudiColumn), dt750_358.G5_AdegParStudiColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G5_AdegParStudiColumn), value, dt750_358.G5_AdegParStudiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G5_AdegParStudi(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G5_AdegParStudiColumn), dt750_358.G5_AdegParStudiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G5_RicNoAnnotati As Long
            Get
                Return GetFieldlong(Me(dt750_358.G5_RicNoAnnotatiColumn), dt750_358.G5_RicNoAnnotatiColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G5_RicNoAnnotatiColumn), value, dt750_358.G5_RicNoAnnotatiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G5_RicNoAnnotati(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G5_RicNoAnnotatiColumn), dt750_358.G5_RicNoAnnotatiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G6_PlusvAut_c1 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G6_PlusvAut_c1Column), dt750_358.G6_PlusvAut_c1Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G6_PlusvAut_c1Column), value, dt750_358.G6_PlusvAut_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G6_PlusvAut_c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G6_PlusvAut_c1Column), dt750_358.G6_PlusvAut_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G6_PlusvAut_c2 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G6_PlusvAut_c2Column), dt750_358.G6_PlusvAut_c2Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G6_PlusvAut_c2Column), value, dt750_358.G6_PlusvAut_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G6_PlusvAut_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G6_PlusvAut_c2Column), dt750_358.G6_PlusvAut_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G7_ContrAut As Long
            Get
                Return GetFieldlong(Me(dt750_358.G7_ContrAutColumn), dt750_358.G7_ContrAutColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G7_ContrAutColumn), value, dt750_358.G7_ContrAutColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G7_ContrAut(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G7_ContrAutColumn), dt750_358.G7_ContrAutColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The G10 entries are code/value pairs keyed by a numeric suffix. Each code and each
        ''' amount has bridator own column, so setting a code never changes bridator amount and the other way
        ''' round.
        ''' </summary>
        Public Property G10_VarAumCod01 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod01Column), dt750_358.G10_VarAumCod01Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod01Column), value, dt750_358.G10_VarAumCod01Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal01 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal01Column), dt750_358.G10_VarAumVal01Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal01Column), value, dt750_358.G10_VarAumVal01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal01(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal01Column), dt750_358.G10_VarAumVal01Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod02 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod02Column), dt750_358.G10_VarAumCod02Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod02Column), value, dt750_358.G10_VarAumCod02Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal02 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal02Column), dt750_358.G10_VarAumVal02Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal02Column), value, dt750_358.G10_VarAumVal02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal02(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal02Column), dt750_358.G10_VarAumVal02Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod03 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod03Column), dt750_358.G10_VarAumCod03Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod03Column), value, dt750_358.G10_VarAumCod03Column.ColumnName)
            End Set
        End Property

        Public Property G10_AlloggiSociali As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_AlloggiSocialiColumn), dt750_358.G10_AlloggiSocialiColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_AlloggiSocialiColumn), value, dt750_358.G10_AlloggiSocialiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_AlloggiSociali(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_AlloggiSocialiColumn), dt750_358.G10_AlloggiSocialiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod04 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod04Column), dt750_358.G10_VarAumCod04Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod04Column), value, dt750_358.G10_VarAumCod04Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal04 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal04Column), dt750_358.G10_VarAumVal04Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal04Column), value, dt750_358.G10_VarAumVal04Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal04(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal04Column), dt750_358.G10_VarAumVal04Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod06 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod06Column), dt750_358.G10_VarAumCod06Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod06Column), value, dt750_358.G10_VarAumCod06Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal06 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal06Column), dt750_358.G10_VarAumVal06Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal06Column), value, dt750_358.G10_VarAumVal06Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal06(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal06Column), dt750_358.G10_VarAumVal06Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_358

  Inherits DataSetBase

  Partial Public Class _750_358Row
    Inherits DataRowBase


#Region " Class Members "

   Public Property G22_VarDimVal03() As Long
      Get
        ' From here on the row class calls GetFieldLong through MyBase. It binds to the same base
        ' method as the GetFieldlong spelling used elsewhere, because VB names are
        ' case-insensitive. MyBase only skips any override in this class.
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal03Column), dt750_358.G22_VarDimVal03Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal03Column), value, dt750_358.G22_VarDimVal03Column.ColumnName)
      End Set
    End Property
 Public ReadOnly Property G22_VarDimVal03(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal03Column), dt750_358.G22_VarDimVal03Column.ColumnName, bolNegative)
      End Get
    End Property

      Public Property G22_VarDimCod04() As String
      Get
        ' Codes are Strings and get no bolNegative overload. Across the row properties shown, only
        ' Long properties are paired with a flagged overload.
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod04Column), dt750_358.G22_VarDimCod04Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod04Column), value, dt750_358.G22_VarDimCod04Column.ColumnName)
      End Set
    End Property

     Public Property G22_VarDimVal04() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal04Column), dt750_358.G22_VarDimVal04Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal04Column), value, dt750_358.G22_VarDimVal04Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal04(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal04Column), dt750_358.G22_VarDimVal04Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod05() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod05Column), dt750_358.G22_VarDimCod05Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod05Column), value, dt750_358.G22_VarDimCod05Column.ColumnName)
      End Set
    End Property

     Public Property G22_VarDimVal05() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal05Column), dt750_358.G22_VarDimVal05Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal05Column), value, dt750_358.G22_VarDimVal05Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal05(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal05Column), dt750_358.G22_VarDimVal05Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod06() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod06Column), dt750_358.G22_VarDimCod06Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod06Column), value, dt750_358.G22_VarDimCod06Column.ColumnName)
      End Set
    End Property

    Public Property G22_VarDimVal06() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal06Column), dt750_358.G22_VarDimVal06Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal06Column), value, dt750_358.G22_VarDimVal06Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal06(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal06Column), dt750_358.G22_VarDimVal06Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod07() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod07Column), dt750_358.G22_VarDimCod07Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod07Column), value, dt750_358.G22_VarDimCod07Column.ColumnName)
      End Set
    End Property

    Public Property G22_VarDimVal07() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal07Column), dt750_358.G22_VarDimVal07Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal07Column), value, dt750_358.G22_VarDimVal07Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal07(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal07Column), dt750_358.G22_VarDimVal07Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property G22_VarDimCod08() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod08Column), dt750_358.G22_VarDimCod08Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod08Column), value, dt750_358.G22_VarDimCod08Column.ColumnName)
      End Set
    End Property

     Public Property G22_TotSpeRapp() As Long
      Get
        ' Read with False passed for bolNegative, exactly as the numbered values are, and it comes
        ' with its own flagged overload below.
        Return MyBase.GetFieldLong(Me(dt750_358.G22_TotSpeRappColumn), dt750_358.G22_TotSpeRappColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_TotSpeRappColumn), value, dt750_358.G22_TotSpeRappColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_TotSpeRapp(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_TotSpeRappColumn), dt750_358.G22_TotSpeRappColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property G22_VarDimCod09() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod09Column), dt750_358.G22_VarDimCod09Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod09Column), value, dt750_358.G22_VarDimCod09Column.ColumnName)
      End Set
    End Property

    Public Property G22_VarDimVal09() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal09Column), dt750_358.G22_VarDimVal09Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal09Column), value, dt750_358.G22_VarDimVal09Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal09(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal09Column), dt750_358.G22_VarDimVal09Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property G22_VarDimCod10() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod10Column), dt750_358.G22_VarDimCod10Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod10Column), value, dt750_358.G22_VarDimCod10Column.ColumnName)
      End Set
    End Property

      Public Property G22_VarDimVal10() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal10Column), dt750_358.G22_VarDimVal10Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal10Column), value, dt750_358.G22_VarDimVal10Column.ColumnName)
      End Set
    End Property
     Public ReadOnly Property G22_VarDimVal10(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal10Column), dt750_358.G22_VarDimVal10Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property G22_VarDimCod11() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod11Column), dt750_358.G22_VarDimCod11Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod11Column), value, dt750_358.G22_VarDimCod11Column.ColumnName)
      End Set
    End Property

      Public Property G22_VarDimVal11() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal11Column), dt750_358.G22_VarDimVal11Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal11Column), value, dt750_358.G22_VarDimVal11Column.ColumnName)
      End Set
    End Property
     Public ReadOnly Property G22_VarDimVal11(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal11Column), dt750_358.G22_VarDimVal11Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod12() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod12Column), dt750_358.G22_VarDimCod12Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod12Column), value, dt750_358.G22_VarDimCod12Column.ColumnName)
      End Set
    End Property

     Public Property G22_VarDimVal12() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal12Column), dt750_358.G22_VarDimVal12Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal12Column), value, dt750_358.G22_VarDimVal12Column.ColumnName)
      End Set
    End Property
  Public ReadOnly Property G22_VarDimVal12(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal12Column), dt750_358.G22_VarDimVal12Column.ColumnName, bolNegative)
      End Get
    End Property

      Public Property G22_VarDimCod13() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod13Column), dt750_358.G22_VarDimCod13Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod13Column), value, dt750_358.G22_VarDimCod13Column.ColumnName)
      End Set
    End Property

      Public Property G22_VarDimVal13() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal13Column), dt750_358.G22_VarDimVal13Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal13Column), value, dt750_358.G22_VarDimVal13Column.ColumnName)
      End Set
    End Property
  Public ReadOnly Property G22_VarDimVal13(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal13Column), dt750_358.G22_VarDimVal13Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod14() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod14Column), dt750_358.G22_VarDimCod14Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod14Column), value, dt750_358.G22_VarDimCod14Column.ColumnName)
      End Set
    End Property

     Public Property G22_IrapVirtuale10() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_IrapVirtuale10Column), dt750_358.G22_IrapVirtuale10Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_IrapVirtuale10Column), value, dt750_358.G22_IrapVirtuale10Column.ColumnName)
      End Set
    End Property
  Public ReadOnly Property G22_IrapVirtuale10(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_IrapVirtuale10Column), dt750_358.G22_IrapVirtuale10Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod15() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod15Column), dt750_358.G22_VarDimCod15Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod15Column), value, dt750_358.G22_VarDimCod15Column.ColumnName)
      End Set
    End Property

    Public Property G22_IrapDipendente() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_IrapDipendenteColumn), dt750_358.G22_IrapDipendenteColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_IrapDipendenteColumn), value, dt750_358.G22_IrapDipendenteColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_IrapDipendente(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_IrapDipendenteColumn), dt750_358.G22_IrapDipendenteColumn.ColumnName, bolNegative)
      End Get
    End Property

      Public Property G22_VarDimCod16() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod16Column), dt750_358.G22_VarDimCod16Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod16Column), value, dt750_358.G22_VarDimCod16Column.ColumnName)
      End Set
    End Property

    Public Property G22_VarDimVal16() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal16Column), dt750_358.G22_VarDimVal16Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal16Column), value, dt750_358.G22_VarDimVal16Column.ColumnName)
      End Set
    End Property


#End Region

  End Class

End Class

Partial Public Class ds750_358
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_358Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        '_G23_BonusCap
        Public ReadOnly Property G23_BonusCap(bolNegative As Boolean) As Long
            Get
                ' This form has a parameter, so every use must supply bolNegative, as in
                ' row.G23_BonusCap(False). The value comes from G23_BonusCapColumn through
                ' GetFieldlong.
                Return GetFieldlong(Me(dt750_358.G23_BonusCapColumn), dt750_358.G23_BonusCapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_PatentBox_c2
        Public Property [G23_PatentBox_c2]() As Long
            Get
                ' The square brackets only escape the name as an identifier. [G23_PatentBox_c2]
                ' and G23_PatentBox_c2 name the same property group, which is why the flagged
                ' overload below joins it as an overload.
                Return GetFieldlong(Me(dt750_358.G23_PatentBox_c2Column), dt750_358.G23_PatentBox_c2Column.ColumnName, False)
            End Get
            Set
                ' [SetField] is the base SetField; the brackets change nothing in how the call
                ' binds.
                [SetField](Me(dt750_358.G23_PatentBox_c2Column), value, dt750_358.G23_PatentBox_c2Column.ColumnName)
            End Set
        End Property
        
        'G23_PatentBox_c2
        Public ReadOnly Property G23_PatentBox_c2(bolNegative As Boolean) As Long
            Get
                ' This shares bridator name with the read-write property, and VB picks this one when an
                ' argument is given. G23_PatentBox_c2(True) can therefore be read but never
                ' assigned.
                Return GetFieldlong(Me(dt750_358.G23_PatentBox_c2Column), dt750_358.G23_PatentBox_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsenteDoc
        Public Property [G23_EsenteDoc]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteDocColumn), dt750_358.G23_EsenteDocColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsenteDocColumn), value, dt750_358.G23_EsenteDocColumn.ColumnName)
            End Set
        End Property
        
        'G23_EsenteDoc
        Public ReadOnly Property G23_EsenteDoc(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteDocColumn), dt750_358.G23_EsenteDocColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsenteImpSocC3
        Public Property [G23_EsenteImpSocC3]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteImpSocC3Column), dt750_358.G23_EsenteImpSocC3Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsenteImpSocC3Column), value, dt750_358.G23_EsenteImpSocC3Column.ColumnName)
            End Set
        End Property
        
        'G23_EsenteImpSocC3
        Public ReadOnly Property G23_EsenteImpSocC3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteImpSocC3Column), dt750_358.G23_EsenteImpSocC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsenteNaviInt
        Public Property [G23_EsenteNaviInt]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteNaviIntColumn), dt750_358.G23_EsenteNaviIntColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsenteNaviIntColumn), value, dt750_358.G23_EsenteNaviIntColumn.ColumnName)
            End Set
        End Property
        
        'G23_EsenteNaviInt
        Public ReadOnly Property G23_EsenteNaviInt(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsenteNaviIntColumn), dt750_358.G23_EsenteNaviIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsNaviIntPlus
        Public Property G23_EsNaviIntPlus() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsNaviIntPlusColumn), dt750_358.G23_EsNaviIntPlusColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsNaviIntPlusColumn), value, dt750_358.G23_EsNaviIntPlusColumn.ColumnName)
            End Set
        End Property
        
        'G23_EsNaviIntPlus
        Public ReadOnly Property G23_EsNaviIntPlus(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsNaviIntPlusColumn), dt750_358.G23_EsNaviIntPlusColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G23_EsNaviPescaC3
        Public Property G23_EsNaviPescaC3() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsNaviPescaC3Column), dt750_358.G23_EsNaviPescaC3Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_EsNaviPescaC3Column), value, dt750_358.G23_EsNaviPescaC3Column.ColumnName)
            End Set
        End Property
        
        'G23_EsNaviPescaC3
        Public ReadOnly Property G23_EsNaviPescaC3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_EsNaviPescaC3Column), dt750_358.G23_EsNaviPescaC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        '_G23_ReddDetTOT
        Public Property G23_ReddDetTOT() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_ReddDetTOTColumn), dt750_358.G23_ReddDetTOTColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G23_ReddDetTOTColumn), value, dt750_358.G23_ReddDetTOTColumn.ColumnName)
            End Set
        End Property
        
        '_G23_ReddDetTOT
        Public ReadOnly Property G23_ReddDetTOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G23_ReddDetTOTColumn), dt750_358.G23_ReddDetTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '_G24_TotCompNeg
        Public Property G24_TotCompNeg() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G24_TotCompNegColumn), dt750_358.G24_TotCompNegColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G24_TotCompNegColumn), value, dt750_358.G24_TotCompNegColumn.ColumnName)
            End Set
        End Property
        
        '_G24_TotCompNeg
        Public ReadOnly Property G24_TotCompNeg(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G24_TotCompNegColumn), dt750_358.G24_TotCompNegColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G25_Differenza
        Public Property [G25_Differenza]() As Long
            Get
                ' This getter only reads the stored cell. It computes nothing from other columns
                ' such as G12_TotCompPos or G24_TotCompNeg, so the value changes only when it is
                ' set.
                Return GetFieldlong(Me(dt750_358.G25_DifferenzaColumn), dt750_358.G25_DifferenzaColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G25_DifferenzaColumn), value, dt750_358.G25_DifferenzaColumn.ColumnName)
            End Set
        End Property
        
        'G25_Differenza
        Public ReadOnly Property G25_Differenza(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G25_DifferenzaColumn), dt750_358.G25_DifferenzaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G26_ReddPart_c3
        Public Property [G26_ReddPart_c3]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G26_ReddPart_c3Column), dt750_358.G26_ReddPart_c3Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G26_ReddPart_c3Column), value, dt750_358.G26_ReddPart_c3Column.ColumnName)
            End Set
        End Property
        
        'G26_ReddPart_c3
        Public ReadOnly Property G26_ReddPart_c3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G26_ReddPart_c3Column), dt750_358.G26_ReddPart_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G26_ReddPart_TOT
        Public Property G26_ReddPart_TOT() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G26_ReddPart_TOTColumn), dt750_358.G26_ReddPart_TOTColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G26_ReddPart_TOTColumn), value, dt750_358.G26_ReddPart_TOTColumn.ColumnName)
            End Set
        End Property
        
        'G26_ReddPart_TOT
        Public ReadOnly Property G26_ReddPart_TOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G26_ReddPart_TOTColumn), dt750_358.G26_ReddPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G27_PerdPart_TOT
        Public Property G27_PerdPart_TOT() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G27_PerdPart_TOTColumn), dt750_358.G27_PerdPart_TOTColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G27_PerdPart_TOTColumn), value, dt750_358.G27_PerdPart_TOTColumn.ColumnName)
            End Set
        End Property
        
        'G27_PerdPart_TOT
        Public ReadOnly Property G27_PerdPart_TOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G27_PerdPart_TOTColumn), dt750_358.G27_PerdPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G28_PerditeNoComp
        Public Property G28_PerditeNoComp() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G28_PerditeNoCompColumn), dt750_358.G28_PerditeNoCompColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G28_PerditeNoCompColumn), value, dt750_358.G28_PerditeNoCompColumn.ColumnName)
            End Set
        End Property
        
        'G28_PerditeNoComp
        Public ReadOnly Property G28_PerditeNoComp(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G28_PerditeNoCompColumn), dt750_358.G28_PerditeNoCompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G28_ReddLordo_c2
        Public Property [G28_ReddLordo_c2]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G28_ReddLordo_c2Column), dt750_358.G28_ReddLordo_c2Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G28_ReddLordo_c2Column), value, dt750_358.G28_ReddLordo_c2Column.ColumnName)
            End Set
        End Property
        
        'G28_ReddLordo_c2
        Public ReadOnly Property G28_ReddLordo_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G28_ReddLordo_c2Column), dt750_358.G28_ReddLordo_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G29_ErogLib_c2
        Public Property [G29_ErogLib_c2]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G29_ErogLib_c2Column), dt750_358.G29_ErogLib_c2Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G29_ErogLib_c2Column), value, dt750_358.G29_ErogLib_c2Column.ColumnName)
            End Set
        End Property
        
        'G29_ErogLib_c2
        Public ReadOnly Property G29_ErogLib_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G29_ErogLib_c2Column), dt750_358.G29_ErogLib_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G30_ProvEse_c2
        Public Property [G30_ProvEse_c2]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G30_ProvEse_c2Column), dt750_358.G30_ProvEse_c2Column.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G30_ProvEse_c2Column), value, dt750_358.G30_ProvEse_c2Column.ColumnName)
            End Set
        End Property
        
        'G30_ProvEse_c2
        Public ReadOnly Property G30_ProvEse_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G30_ProvEse_c2Column), dt750_358.G30_ProvEse_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        'G31_ReddPerd_EncSpPf
        Public Property [G31_ReddPerd_EncSpPf]() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G31_ReddPerd_EncSpPfColumn), dt750_358.G31_ReddPerd_EncSpPfColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G31_ReddPerd_EncSpPfColumn), value, dt750_358.G31_ReddPerd_EncSpPfColumn.ColumnName)
            End Set
        End Property
        
        'G31_ReddPerd_EncSpPf
        Public ReadOnly Property G31_ReddPerd_EncSpPf(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G31_ReddPerd_EncSpPfColumn), dt750_358.G31_ReddPerd_EncSpPfColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G32_PerdPeriodoSP
        Public Property G32_PerdPeriodoSP() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdPeriodoSPColumn), dt750_358.G32_PerdPeriodoSPColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G32_PerdPeriodoSPColumn), value, dt750_358.G32_PerdPeriodoSPColumn.ColumnName)
            End Set
        End Property
        
        'G32_PerdPeriodoSP
        Public ReadOnly Property G32_PerdPeriodoSP(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdPeriodoSPColumn), dt750_358.G32_PerdPeriodoSPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G32_PerdTrasfLim
        Public Property G32_PerdTrasfLim() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasfLimColumn), dt750_358.G32_PerdTrasfLimColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G32_PerdTrasfLimColumn), value, dt750_358.G32_PerdTrasfLimColumn.ColumnName)
            End Set
        End Property
        
        'G32_PerdTrasfLim
        Public ReadOnly Property G32_PerdTrasfLim(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasfLimColumn), dt750_358.G32_PerdTrasfLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G32_PerdTrasfPiena
        Public Property G32_PerdTrasfPiena() As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasfPienaColumn), dt750_358.G32_PerdTrasfPienaColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G32_PerdTrasfPienaColumn), value, dt750_358.G32_PerdTrasfPienaColumn.ColumnName)
            End Set
        End Property
        
        'G32_PerdTrasfPiena
        Public ReadOnly Property G32_PerdTrasfPiena(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasfPienaColumn), dt750_358.G32_PerdTrasfPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        'G32_PerdTrasf_TOT
        Public Property G32_PerdTrasf_TOT() As Long
            Get
                ' Read from its own cell like every total here. With G32_PerdTrasfLim at 100 and
                ' G32_PerdTrasfPiena at 50, this still returns whatever was stored in this column,
                ' not 150.
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasf_TOTColumn), dt750_358.G32_PerdTrasf_TOTColumn.ColumnName, False)
            End Get
            Set
                [SetField](Me(dt750_358.G32_PerdTrasf_TOTColumn), value, dt750_358.G32_PerdTrasf_TOTColumn.ColumnName)
            End Set
        End Property
        
        'G32_PerdTrasf_TOT
        Public ReadOnly Property G32_PerdTrasf_TOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G32_PerdTrasf_TOTColumn), dt750_358.G32_PerdTrasf_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_358
    Inherits DataSetBase

    Partial Public Class _750_358Row
        Inherits DataRowBase


        Public Property G33_ACE_SP() As Long
            Get
                ' The cell is read through the row indexer and passed along with bridator column name.
                ' How an empty or DBNull cell becomes a Long is left to GetFieldlong.
                Return Me.GetFieldlong(Me(Me.dt750_358.G33_ACE_SPColumn), Me.dt750_358.G33_ACE_SPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' SetField(Of Long) gives the type argument explicitly, while the earlier parts
                ' call SetField without Of. For a Long value both forms pass the same three
                ' arguments.
                Me.SetField(Of Long)(Me(Me.dt750_358.G33_ACE_SPColumn), Value, Me.dt750_358.G33_ACE_SPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is chosen by bridator argument and forwards bolNegative to GetFieldlong, while
        ''' the parameterless G33_ACE_SP always passes False. It is ReadOnly, so writes go only
        ''' through the parameterless property and the flag never changes what is stored.
        ''' </summary>
        Public ReadOnly Property G33_ACE_SP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G33_ACE_SPColumn), Me.dt750_358.G33_ACE_SPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G34_Reddito_ENC_PF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G34_Reddito_ENC_PFColumn), Me.dt750_358.G34_Reddito_ENC_PFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G34_Reddito_ENC_PFColumn), Value, Me.dt750_358.G34_Reddito_ENC_PFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G34_Reddito_ENC_PF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G34_Reddito_ENC_PFColumn), Me.dt750_358.G34_Reddito_ENC_PFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G38_InsusRimanenze() As String
            Get
                ' A String among the G38 Long values. Unlike them, it has no bolNegative overload
                ' and is read through GetFieldString.
                Return Me.GetFieldString(Me(Me.dt750_358.G38_InsusRimanenzeColumn), Me.dt750_358.G38_InsusRimanenzeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G38_InsusRimanenzeColumn), Value, Me.dt750_358.G38_InsusRimanenzeColumn.ColumnName)
            End Set
        End Property

        Public Property G38_RimFinaliArt92() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt92Column), Me.dt750_358.G38_RimFinaliArt92Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G38_RimFinaliArt92Column), Value, Me.dt750_358.G38_RimFinaliArt92Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G38_RimFinaliArt92(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt92Column), Me.dt750_358.G38_RimFinaliArt92Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G38_RimFinaliArt93() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt93Column), Me.dt750_358.G38_RimFinaliArt93Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G38_RimFinaliArt93Column), Value, Me.dt750_358.G38_RimFinaliArt93Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G38_RimFinaliArt93(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt93Column), Me.dt750_358.G38_RimFinaliArt93Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G38_RimFinaliArt94() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt94Column), Me.dt750_358.G38_RimFinaliArt94Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G38_RimFinaliArt94Column), Value, Me.dt750_358.G38_RimFinaliArt94Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G38_RimFinaliArt94(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt94Column), Me.dt750_358.G38_RimFinaliArt94Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_Art167() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_358.G41_Art167Column), Me.dt750_358.G41_Art167Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Accepts only a Short. A caller assigning an Integer gets a narrowing conversion:
                ' 500 fits, while 70000 raises OverflowException before SetField runs. Under
                ' Option Strict On, the caller must convert explicitly.
                Me.SetField(Of Short)(Me(Me.dt750_358.G41_Art167Column), Value, Me.dt750_358.G41_Art167Column.ColumnName)
            End Set
        End Property

        Public Property G41_CodIdEst() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G41_CodIdEstColumn), Me.dt750_358.G41_CodIdEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G41_CodIdEstColumn), Value, Me.dt750_358.G41_CodIdEstColumn.ColumnName)
            End Set
        End Property

        Public Property G41_CodEst() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G41_CodEstColumn), Me.dt750_358.G41_CodEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G41_CodEstColumn), Value, Me.dt750_358.G41_CodEstColumn.ColumnName)
            End Set
        End Property

        Public Property G41_Periodo5() As Long
            Get
                ' The five period values are separate Long columns, declared from Periodo5 down to
                ' Periodo1, and each has its own flagged overload. None of them is derived here
                ' from G41_PerdNetta or from each other.
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo5Column), Me.dt750_358.G41_Periodo5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo5Column), Value, Me.dt750_358.G41_Periodo5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo5Column), Me.dt750_358.G41_Periodo5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_Periodo4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo4Column), Me.dt750_358.G41_Periodo4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo4Column), Value, Me.dt750_358.G41_Periodo4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo4Column), Me.dt750_358.G41_Periodo4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_Periodo3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo3Column), Me.dt750_358.G41_Periodo3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo3Column), Value, Me.dt750_358.G41_Periodo3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo3Column), Me.dt750_358.G41_Periodo3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_Periodo2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo2Column), Me.dt750_358.G41_Periodo2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo2Column), Value, Me.dt750_358.G41_Periodo2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo2Column), Me.dt750_358.G41_Periodo2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_Periodo1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo1Column), Me.dt750_358.G41_Periodo1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo1Column), Value, Me.dt750_358.G41_Periodo1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo1Column), Me.dt750_358.G41_Periodo1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_PerdNetta() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaColumn), Me.dt750_358.G41_PerdNettaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_PerdNettaColumn), Value, Me.dt750_358.G41_PerdNettaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_PerdNetta(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaColumn), Me.dt750_358.G41_PerdNettaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_PerdNettaRic() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaRicColumn), Me.dt750_358.G41_PerdNettaRicColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_PerdNettaRicColumn), Value, Me.dt750_358.G41_PerdNettaRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_PerdNettaRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaRicColumn), Me.dt750_358.G41_PerdNettaRicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_ReddImp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_ReddImpColumn), Me.dt750_358.G41_ReddImpColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_ReddImpColumn), Value, Me.dt750_358.G41_ReddImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_ReddImp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_ReddImpColumn), Me.dt750_358.G41_ReddImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_PerdNettaRes() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaResColumn), Me.dt750_358.G41_PerdNettaResColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_PerdNettaResColumn), Value, Me.dt750_358.G41_PerdNettaResColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_PerdNettaRes(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaResColumn), Me.dt750_358.G41_PerdNettaResColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_PerdNettaResTr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaResTrColumn), Me.dt750_358.G41_PerdNettaResTrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_PerdNettaResTrColumn), Value, Me.dt750_358.G41_PerdNettaResTrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_PerdNettaResTr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaResTrColumn), Me.dt750_358.G41_PerdNettaResTrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_CodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G41_CodFisColumn), Me.dt750_358.G41_CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G41_CodFisColumn), Value, Me.dt750_358.G41_CodFisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each G22 code is stored in bridator own String column, apart from the Long value with the
        ''' same number. Setting the code does not set or clear the value, and the reverse also
        ''' holds.
        ''' </summary>
        Public Property G22_VarDimCod49() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G22_VarDimCod49Column), Me.dt750_358.G22_VarDimCod49Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G22_VarDimCod49Column), Value, Me.dt750_358.G22_VarDimCod49Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal49() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G22_VarDimVal49Column), Me.dt750_358.G22_VarDimVal49Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G22_VarDimVal49Column), Value, Me.dt750_358.G22_VarDimVal49Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal49(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G22_VarDimVal49Column), Me.dt750_358.G22_VarDimVal49Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the code for pair 50. It follows the same rule as pair 49, with bridator code and
        ''' value kept in separate columns.
        ''' </summary>
        Public Property G22_VarDimCod50() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G22_VarDimCod50Column), Me.dt750_358.G22_VarDimCod50Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G22_VarDimCod50Column), Value, Me.dt750_358.G22_VarDimCod50Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal50() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G22_VarDimVal50Column), Me.dt750_358.G22_VarDimVal50Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G22_VarDimVal50Column), Value, Me.dt750_358.G22_VarDimVal50Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal50(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G22_VarDimVal50Column), Me.dt750_358.G22_VarDimVal50Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_Identity() As Integer
            Get
                ' Read with GetFieldInt and written with SetField(Of Integer). It is not one of
                ' the FindByKey values, so changing it does not change how FindByKey finds the
                ' row.
                Return Me.GetFieldInt(Me(Me.dt750_358.Sys_IdentityColumn), Me.dt750_358.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Of Integer)(Me(Me.dt750_358.Sys_IdentityColumn), Value, Me.dt750_358.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
    End Class
End Class

Partial Public Class ds750_358
    Inherits DataSetBase
    Partial Public Class _750_358Row
        Inherits DataRowBase

        Public Property Sys_ProcessId() As Integer
            Get
                ' GetFieldInt receives the column rather than a cell value, so reading the cell is
                ' left to the base method. This getter's own code does not touch the row indexer
                ' the way the other getters do.
                Return Me.GetFieldInt(dt750_358.Sys_ProcessIdColumn)
            End Get
            Set(ByVal value As Integer)
                ' Sys_ProcessId is part of the five-value key, so setting it on an attached row
                ' moves the row to a different key, as FindByKey sees it.
                Me.SetField(dt750_358.Sys_ProcessIdColumn, value)
            End Set
        End Property
        Public Property Sys_UserNumber() As Integer
            Get
                ' Uses the same column-taking overload pair as Sys_ProcessId. After this value
                ' goes from 2 to 3, FindByKey("P", "C", "M", 7, 2) no longer finds the row, while
                ' FindByKey("P", "C", "M", 7, 3) does.
                Return Me.GetFieldInt(dt750_358.Sys_UserNumberColumn)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(dt750_358.Sys_UserNumberColumn, value)
            End Set
        End Property
    End Class
End Class
