' Defines a serializable typed DataSet with one table named "750_056", a typed table class that
' declares its 42 columns and a five-column primary key, and a typed row class with one property
' per column. A new set builds the table through InitClass. A set rebuilt from a serialization
' stream instead rebuilds the table from the stored XML schema, merges in the columns, and then
' calls InitVars to bind the column fields by name. Row properties reach every cell through those
' table fields and pass the values to DataRowBase helpers, so the fields must be bound before any
' row is read or written. Clone on the set or on the table rebinds the fields on the copy in the
' same way.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),
 Global.System.Diagnostics.DebuggerStepThrough()>
Public Class ds750_056
    Inherits DataSetBase

    ''' <summary>
    ''' Fresh construction starts from an empty base set. InitClass then names the set, turns
    ''' constraint checking on and adds the one typed table, so _750_056 is usable at once and
    ''' InitVars is not needed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Runs when the set is rebuilt from a serialization stream. The "XmlSchema" entry decides the
    ''' path. With a schema, the table is rebuilt from it. Without one, the set is built the same
    ''' way as by the parameterless constructor. In both cases the stored data is read only in the
    ''' last step, after the table and its columns exist.
    ''' </summary>
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' SerializationInfo.GetValue throws SerializationException when the stream has no
        ' "XmlSchema" entry at all. Only an entry whose value is Nothing leads to the Else branch.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Not (strSchema) Is Nothing) Then
            ' A throwaway DataSet parses the schema text, so its table, name and settings can be
            ' copied onto this typed set rather than onto plain DataTable objects.
            Dim ds As New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' Only a table named exactly "750_056" is wrapped in the typed class. If the schema
            ' lacks it, InitVars leaves dt750_056 as Nothing and the _750_056 property returns
            ' Nothing.
            If (Not (ds.Tables("750_056")) Is Nothing) Then
                ' The typed constructor takes only the table name, so the table joins the set with
                ' no columns. The Merge below supplies them.
                Me.Tables.Add(New _750_056DataTable(ds.Tables("750_056")))
            End If
            ' The name and the constraint setting come from the schema, not from InitClass, so a
            ' set saved with EnforceConstraints off is restored with it off.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With MissingSchemaAction.Add, Merge copies the schema's columns and constraints into
            ' the typed table of the same name, and adds any other tables as plain DataTable
            ' objects. ReadXmlSchema loads no rows, so only structure is merged here.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' This must follow the Merge. Before it the typed table has no columns, and every
            ' lookup in the table's InitVars would return Nothing.
            Me.InitVars()
        Else
            ' With no schema in the stream, the full column set and primary key come from
            ' InitClass instead.
            InitClass()
        End If
        ' Reads the serialized data into the tables prepared above. This is why the table and its
        ' columns are set up first and this call stays last.
        MyBase.GetSerializationData(info, context)
    End Sub

#Region " Variabili di colonna "
    ''' <summary>
    ''' The typed table that the _750_056 property returns. InitClass or InitVars sets it, and it
    ''' stays Nothing when the set was rebuilt from a schema without that table.
    ''' </summary>
    Dim dt750_056 As _750_056DataTable
#End Region

#Region " Inizializzazione delle varibili di colonna "
    ''' <summary>
    ''' Inizializzazione delle varibili di colonna
    ''' </summary>
    Friend Sub InitVars()
        ' The lookup is by name. A missing table gives Nothing, which the check below allows for,
        ' so the table's own InitVars is skipped.
        dt750_056 = CType(MyBase.Tables("750_056"), _750_056DataTable)
        If Not (dt750_056 Is Nothing) Then
            ' Rebinds the table's column fields by name. After deserialization or cloning, the row
            ' properties depend on this step, because they read every cell through those fields.
            dt750_056.InitVars()
        End If
    End Sub
#End Region

#Region " inizializzazione delle varibili di classe "
    ''' <summary>
    ''' inizializzazione delle varibili di classe
    ''' </summary>
    Private Sub InitClass()
        ' The name and constraint settings here apply only to fresh construction. The
        ' deserialization path copies them from the schema instead.
        Me.DataSetName = "ds750_056"
        ' With constraints enforced, adding or editing a row so that its five key values equal
        ' another row's raises ConstraintException.
        Me.EnforceConstraints = True

        ' Fresh construction goes through the table's parameterless constructor, which creates
        ' every column through bridator own InitClass.
        dt750_056 = New _750_056DataTable
        ' The table is added to the base collection so that InitVars, GetTabellaByType and Clone
        ' find it by name or by type.
        MyBase.Tables.Add(dt750_056)
    End Sub

#End Region

#Region " Restituzione delle tabelle per serializzazione "

    ''' <summary>
    ''' Esclude le tabelle Base dalla serializzazione
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False keeps the Tables property out of the DataSet's own property
        ' serialization. The table structure still travels as the "XmlSchema" value that the
        ' deserialization constructor reads.
        Return False
    End Function

    ''' <summary>
    ''' Esclude le relazioni tra le tabelle dalla serializzazione
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' The same rule applies to relations. This set defines none, so the schema alone carries
        ' the table structure.
        Return False
    End Function

#End Region

#Region " Ritorno della tabella richiesta "

    ''' <summary>
    ''' Ritorno la tabella richiesta dal suo tipo
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

        ' Scans the tables in collection order and stops at the first whose runtime type equals
        ' objtype. In a set built by InitClass, only GetType(_750_056DataTable) finds anything.
        For Each dtTmp As System.Data.DataTable In Me.Tables
            ' Only an exact runtime type matches, so a table of a derived type is not returned for
            ' bridator base type. Passing Nothing matches nothing.
            If Equals(dtTmp.GetType, objtype) Then
                ' Option Strict Off lets the DataTable be returned as DataTableBase without an
                ' explicit cast. The conversion is checked at run time.
                Return dtTmp
            End If
        Next
        ' Reached when objtype is Nothing, when no table has exactly that type, or when the set
        ' has no tables.
        Return Nothing
    End Function

#End Region

#Region " Tabella: 750_056 "

    ''' <summary>
    ''' Ritorna la tabella 750_056 di tipo _750_056DataTable
    ''' </summary>
    Public ReadOnly Property _750_056() As _750_056DataTable
        Get
            ' Returns the cached field rather than looking up the table again. If the table in
            ' Tables is replaced, this property keeps returning the old object until InitVars
            ' runs.
            Return dt750_056
        End Get
    End Property

#End Region

#Region " Creazione della copia dei dati della tabella "
    ''' <summary>
    ''' Crea la copia dei dati della tabella richiamato il metodo Clone della superclasse
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The clone has bridator own table objects. InitVars rebinds dt750_056 to them, otherwise
        ' _750_056 would return the source set's table.
        Dim cln As ds750_056 = CType(MyBase.Clone, ds750_056)
        cln.InitVars()
        Return cln
    End Function
#End Region

    ''' <summary>
    ''' Typed table. InitClass builds the 42 columns with their types, lengths and the five-column
    ''' primary key. The column fields give the row class direct access to each column, and the row
    ''' factory overrides make every row a _750_056Row. Implementing IEnumerable lets For Each run
    ''' over the rows directly. Both constructors also set the same five base-class values.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_056DataTable : Inherits DataTableBase
        Implements Global.System.Collections.IEnumerable

#Region " Variabili delle colonne "
        ''' <summary>
        ''' Column fields read by every row property. InitClass creates them, and InitVars rebinds
        ''' them by name when the columns came from a schema or a clone.
        ''' </summary>
        Dim dcFLAG As Global.System.Data.DataColumn
        Dim dcDatVar As Global.System.Data.DataColumn
        Dim dcOraVar As Global.System.Data.DataColumn
        Dim dcFlagEdit As Global.System.Data.DataColumn
        Dim dcChiavePadreDic As Global.System.Data.DataColumn
        Dim dcChiavePadreCustom As Global.System.Data.DataColumn
        Dim dcChiaveCustom As Global.System.Data.DataColumn
        Dim dcCodFis As Global.System.Data.DataColumn
        Dim dcSubIns As Global.System.Data.DataColumn
        Dim dcProvenienza As Global.System.Data.DataColumn
        Dim dcCalc_H As Global.System.Data.DataColumn
        Dim dcCodAna As Global.System.Data.DataColumn
        Dim dcDatVarAna As Global.System.Data.DataColumn
        Dim dcOraVarAna As Global.System.Data.DataColumn
        Dim dcDatVarCar As Global.System.Data.DataColumn
        Dim dcOraVarCar As Global.System.Data.DataColumn
        Dim dcPartNoAnag As Global.System.Data.DataColumn
        Dim dcBarISA As Global.System.Data.DataColumn
        Dim dcCodAtt As Global.System.Data.DataColumn
        Dim dcHc2 As Global.System.Data.DataColumn
        Dim dcHc3 As Global.System.Data.DataColumn
        Dim dcRedSoc As Global.System.Data.DataColumn
        Dim dcHc4 As Global.System.Data.DataColumn
        Dim dcHc5 As Global.System.Data.DataColumn
        Dim dcHc6 As Global.System.Data.DataColumn
        Dim dcHc7 As Global.System.Data.DataColumn
        Dim dcHc8 As Global.System.Data.DataColumn
        Dim dcOrdFondi As Global.System.Data.DataColumn
        Dim dcRedIrp_Flag As Global.System.Data.DataColumn
        Dim dcRedSoc_Ires As Global.System.Data.DataColumn
        Dim dcSocNoOp As Global.System.Data.DataColumn
        Dim dcRagSoc As Global.System.Data.DataColumn
        Dim dcCodComR As Global.System.Data.DataColumn
        Dim dcComRes As Global.System.Data.DataColumn
        Dim dcProRes As Global.System.Data.DataColumn
        Dim dcIndRes As Global.System.Data.DataColumn
        Dim dcCapRes As Global.System.Data.DataColumn
        Dim dcPrgTipoDichRed As Global.System.Data.DataColumn
        Dim dcPartAgevZFU As Global.System.Data.DataColumn
        Dim dcSys_NumArc As Global.System.Data.DataColumn
        Dim dcSys_Identity As Global.System.Data.DataColumn
        Dim dcSys_NumDic As Global.System.Data.DataColumn
#End Region

#Region " Costruttori della classe "
        ''' <summary>
        ''' Used by the set's InitClass. The columns and key are built first, then the base-class
        ''' settings. These settings are the same in both constructors, so any change has to be made
        ''' in both places.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_056")
            InitClass()
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used on deserialization. Only the name of the argument is taken. Bridator columns and rows
        ''' are not copied, and InitClass is not called, so the column fields stay Nothing until the
        ''' columns are added and InitVars runs.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' table.TableName is read directly, so passing Nothing raises NullReferenceException
            ' before the base constructor runs.
            MyBase.New(table.TableName)
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

#End Region

#Region " Inizializzazione delle varibili di colonna "
        ''' <summary>
        ''' Inizializzazione delle varibili di colonna
        ''' </summary>
        Friend Sub InitVars()
            ' A name that is missing from the columns leaves bridator field Nothing. Row properties
            ' that use that field then fail when they index the row with it.
            dcFLAG = MyBase.Columns.Item("FLAG")
            dcDatVar = MyBase.Columns.Item("DatVar")
            dcOraVar = MyBase.Columns.Item("OraVar")
            dcFlagEdit = MyBase.Columns.Item("FlagEdit")
            dcChiavePadreDic = MyBase.Columns.Item("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns.Item("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns.Item("ChiaveCustom")
            dcCodFis = MyBase.Columns.Item("CodFis")
            dcSubIns = MyBase.Columns.Item("SubIns")
            dcProvenienza = MyBase.Columns.Item("Provenienza")
            dcCalc_H = MyBase.Columns.Item("Calc_H")
            dcCodAna = MyBase.Columns.Item("CodAna")
            dcDatVarAna = MyBase.Columns.Item("DatVarAna")
            dcOraVarAna = MyBase.Columns.Item("OraVarAna")
            dcDatVarCar = MyBase.Columns.Item("DatVarCar")
            dcOraVarCar = MyBase.Columns.Item("OraVarCar")
            dcPartNoAnag = MyBase.Columns.Item("PartNoAnag")
            dcBarISA = MyBase.Columns.Item("BarISA")
            dcCodAtt = MyBase.Columns.Item("CodAtt")
            dcHc2 = MyBase.Columns.Item("Hc2")
            dcHc3 = MyBase.Columns.Item("Hc3")
            dcRedSoc = MyBase.Columns.Item("RedSoc")
            dcHc4 = MyBase.Columns.Item("Hc4")
            dcHc5 = MyBase.Columns.Item("Hc5")
            dcHc6 = MyBase.Columns.Item("Hc6")
            dcHc7 = MyBase.Columns.Item("Hc7")
            dcHc8 = MyBase.Columns.Item("Hc8")
            dcOrdFondi = MyBase.Columns.Item("OrdFondi")
            dcRedIrp_Flag = MyBase.Columns.Item("RedIrp_Flag")
            dcRedSoc_Ires = MyBase.Columns.Item("RedSoc_Ires")
            dcSocNoOp = MyBase.Columns.Item("SocNoOp")
            dcRagSoc = MyBase.Columns.Item("RagSoc")
            dcCodComR = MyBase.Columns.Item("CodComR")
            dcComRes = MyBase.Columns.Item("ComRes")
            dcProRes = MyBase.Columns.Item("ProRes")
            dcIndRes = MyBase.Columns.Item("IndRes")
            dcCapRes = MyBase.Columns.Item("CapRes")
            dcPrgTipoDichRed = MyBase.Columns.Item("PrgTipoDichRed")
            dcPartAgevZFU = MyBase.Columns.Item("PartAgevZFU")
            dcSys_NumArc = MyBase.Columns.Item("Sys_NumArc")
            dcSys_Identity = MyBase.Columns.Item("Sys_Identity")
            ' Each line is an independent lookup by name, so the order of these bindings does not
            ' matter. Only the set of names has to match the columns.
            dcSys_NumDic = MyBase.Columns.Item("Sys_NumDic")
        End Sub
#End Region

#Region " inizializzazione delle varibili di classe "
        ''' <summary>
        ''' inizializzazione delle varibili di classe
        ''' </summary>
        Private Sub InitClass()

            ' Each column is a stored column: the Nothing expression means no computed value, and
            ' MappingType.Element writes it as an XML element. Columns are added in the order
            ' listed, which fixes their ordinal positions.
            dcFLAG = New Global.System.Data.DataColumn("FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' MaxLength on a string column is checked when a value is assigned. For example, a
            ' two-character value in FLAG, whose limit is 1, raises ArgumentException.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            dcDatVar = New Global.System.Data.DataColumn("DatVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)

            dcOraVar = New Global.System.Data.DataColumn("OraVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)

            dcFlagEdit = New Global.System.Data.DataColumn("FlagEdit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)

            dcChiavePadreDic = New Global.System.Data.DataColumn("ChiavePadreDic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The "PK" extended property is metadata only. The key that is enforced is the one
            ' declared at the end of InitClass, and bridator column list differs from the columns
            ' tagged here.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)

            dcChiavePadreCustom = New Global.System.Data.DataColumn("ChiavePadreCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)

            dcChiaveCustom = New Global.System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)

            dcCodFis = New Global.System.Data.DataColumn("CodFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' CodFis allows 16 characters, the longest limit among the columns tagged PK, so a
            ' 17-character value is rejected when assigned.
            dcCodFis.MaxLength = 16
            dcCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCodFis)

            dcSubIns = New Global.System.Data.DataColumn("SubIns", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcSubIns.MaxLength = 1
            dcSubIns.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcSubIns)

            ' Numeric columns get no MaxLength, because that limit applies only to strings. Their
            ' range comes from the .NET type, so Provenienza holds values from -32768 to 32767.
            dcProvenienza = New Global.System.Data.DataColumn("Provenienza", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvenienza)

            dcCalc_H = New Global.System.Data.DataColumn("Calc_H", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_H)

            dcCodAna = New Global.System.Data.DataColumn("CodAna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcCodAna.MaxLength = 12
            MyBase.Columns.Add(dcCodAna)

            dcDatVarAna = New Global.System.Data.DataColumn("DatVarAna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcDatVarAna.MaxLength = 8
            MyBase.Columns.Add(dcDatVarAna)

            dcOraVarAna = New Global.System.Data.DataColumn("OraVarAna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcOraVarAna.MaxLength = 6
            MyBase.Columns.Add(dcOraVarAna)

            dcDatVarCar = New Global.System.Data.DataColumn("DatVarCar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcDatVarCar.MaxLength = 8
            MyBase.Columns.Add(dcDatVarCar)

            dcOraVarCar = New Global.System.Data.DataColumn("OraVarCar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcOraVarCar.MaxLength = 6
            MyBase.Columns.Add(dcOraVarCar)

            dcPartNoAnag = New Global.System.Data.DataColumn("PartNoAnag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcPartNoAnag.MaxLength = 1
            MyBase.Columns.Add(dcPartNoAnag)

            dcBarISA = New Global.System.Data.DataColumn("BarISA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcBarISA.MaxLength = 1
            MyBase.Columns.Add(dcBarISA)

            dcCodAtt = New Global.System.Data.DataColumn("CodAtt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcCodAtt.MaxLength = 6
            MyBase.Columns.Add(dcCodAtt)

            dcHc2 = New Global.System.Data.DataColumn("Hc2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcHc2.MaxLength = 1
            MyBase.Columns.Add(dcHc2)

            ' Hc3 is the only Decimal column. The row class gives it the extra read-only overload
            ' with bolNegative, just as it does for the Long columns.
            dcHc3 = New Global.System.Data.DataColumn("Hc3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcHc3)

            ' Long columns hold 64-bit integers. Each of them also gets a second read-only row
            ' property that takes bolNegative.
            dcRedSoc = New Global.System.Data.DataColumn("RedSoc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedSoc)

            dcHc4 = New Global.System.Data.DataColumn("Hc4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcHc4)

            ' Hc5 has the same one-character limit as Hc2, but only Hc2's row setter checks the
            ' value against an allowed list.
            dcHc5 = New Global.System.Data.DataColumn("Hc5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcHc5.MaxLength = 1
            MyBase.Columns.Add(dcHc5)

            dcHc6 = New Global.System.Data.DataColumn("Hc6", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcHc6)

            dcHc7 = New Global.System.Data.DataColumn("Hc7", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcHc7)

            dcHc8 = New Global.System.Data.DataColumn("Hc8", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcHc8)

            dcOrdFondi = New Global.System.Data.DataColumn("OrdFondi", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOrdFondi)

            ' RedIrp_Flag is a Short column whose row setter stores only 0 or 1.
            dcRedIrp_Flag = New Global.System.Data.DataColumn("RedIrp_Flag", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedIrp_Flag)

            dcRedSoc_Ires = New Global.System.Data.DataColumn("RedSoc_Ires", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedSoc_Ires)

            dcSocNoOp = New Global.System.Data.DataColumn("SocNoOp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSocNoOp)

            ' At 35 characters, RagSoc is the widest string column in the table.
            dcRagSoc = New Global.System.Data.DataColumn("RagSoc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcRagSoc.MaxLength = 35
            MyBase.Columns.Add(dcRagSoc)

            dcCodComR = New Global.System.Data.DataColumn("CodComR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcCodComR.MaxLength = 4
            MyBase.Columns.Add(dcCodComR)

            dcComRes = New Global.System.Data.DataColumn("ComRes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcComRes.MaxLength = 28
            MyBase.Columns.Add(dcComRes)

            dcProRes = New Global.System.Data.DataColumn("ProRes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcProRes.MaxLength = 2
            MyBase.Columns.Add(dcProRes)

            dcIndRes = New Global.System.Data.DataColumn("IndRes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcIndRes.MaxLength = 30
            MyBase.Columns.Add(dcIndRes)

            dcCapRes = New Global.System.Data.DataColumn("CapRes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcCapRes.MaxLength = 5
            MyBase.Columns.Add(dcCapRes)

            dcPrgTipoDichRed = New Global.System.Data.DataColumn("PrgTipoDichRed", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPrgTipoDichRed)

            dcPartAgevZFU = New Global.System.Data.DataColumn("PartAgevZFU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcPartAgevZFU.MaxLength = 1
            MyBase.Columns.Add(dcPartAgevZFU)

            dcSys_NumArc = New Global.System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)

            ' The table fills Sys_Identity itself. NewRow gives the first row the seed 1 and adds
            ' the step 1 for each later row, so rows get 1, 2, 3 and so on.
            dcSys_Identity = New Global.System.Data.DataColumn("Sys_Identity", GetType(Int32), Nothing, Global.System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)

            ' Sys_NumDic has no default and may not be null. A caller therefore has to set it on
            ' every new row before Add_750_056Row, or the add raises NoNullAllowedException.
            dcSys_NumDic = New Global.System.Data.DataColumn("Sys_NumDic", GetType(Int32), Nothing, Global.System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' The final True makes this UniqueConstraint the table's primary key. Rows.Find in
            ' FindByKey searches exactly these five columns in this order. CodFis and SubIns carry
            ' the PK tag but play no part in uniqueness.
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_056", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))

        End Sub

#End Region

        ''' <summary>
        ''' Each ...Column property returns its field as it stands, so it yields Nothing until
        ''' InitClass or InitVars has run on this table. The row properties call these on every get
        ''' and set.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreDicColumn() As Global.System.Data.DataColumn
            Get
                Return dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As Global.System.Data.DataColumn
            Get
                Return dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return dcCodFis
            End Get
        End Property

        Public ReadOnly Property SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return dcSubIns
            End Get
        End Property

        Public ReadOnly Property ProvenienzaColumn() As Global.System.Data.DataColumn
            Get
                Return dcProvenienza
            End Get
        End Property

        Public ReadOnly Property Calc_HColumn() As Global.System.Data.DataColumn
            Get
                Return dcCalc_H
            End Get
        End Property

        Public ReadOnly Property CodAnaColumn() As Global.System.Data.DataColumn
            Get
                Return dcCodAna
            End Get
        End Property

        Public ReadOnly Property DatVarAnaColumn() As Global.System.Data.DataColumn
            Get
                Return dcDatVarAna
            End Get
        End Property

        Public ReadOnly Property OraVarAnaColumn() As Global.System.Data.DataColumn
            Get
                Return dcOraVarAna
            End Get
        End Property

        Public ReadOnly Property DatVarCarColumn() As Global.System.Data.DataColumn
            Get
                Return dcDatVarCar
            End Get
        End Property

        Public ReadOnly Property OraVarCarColumn() As Global.System.Data.DataColumn
            Get
                Return dcOraVarCar
            End Get
        End Property

        Public ReadOnly Property PartNoAnagColumn() As Global.System.Data.DataColumn
            Get
                Return dcPartNoAnag
            End Get
        End Property

        Public ReadOnly Property BarISAColumn() As Global.System.Data.DataColumn
            Get
                Return dcBarISA
            End Get
        End Property

        Public ReadOnly Property CodAttColumn() As Global.System.Data.DataColumn
            Get
                Return dcCodAtt
            End Get
        End Property

        Public ReadOnly Property Hc2Column() As Global.System.Data.DataColumn
            Get
                Return dcHc2
            End Get
        End Property

        Public ReadOnly Property Hc3Column() As Global.System.Data.DataColumn
            Get
                Return dcHc3
            End Get
        End Property

        Public ReadOnly Property RedSocColumn() As Global.System.Data.DataColumn
            Get
                Return dcRedSoc
            End Get
        End Property

        Public ReadOnly Property Hc4Column() As Global.System.Data.DataColumn
            Get
                Return dcHc4
            End Get
        End Property

        Public ReadOnly Property Hc5Column() As Global.System.Data.DataColumn
            Get
                Return dcHc5
            End Get
        End Property

        Public ReadOnly Property Hc6Column() As Global.System.Data.DataColumn
            Get
                Return dcHc6
            End Get
        End Property

        Public ReadOnly Property Hc7Column() As Global.System.Data.DataColumn
            Get
                Return dcHc7
            End Get
        End Property

        Public ReadOnly Property Hc8Column() As Global.System.Data.DataColumn
            Get
                Return dcHc8
            End Get
        End Property

        Public ReadOnly Property OrdFondiColumn() As Global.System.Data.DataColumn
            Get
                Return dcOrdFondi
            End Get
        End Property

        Public ReadOnly Property RedIrp_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return dcRedIrp_Flag
            End Get
        End Property

        Public ReadOnly Property RedSoc_IresColumn() As Global.System.Data.DataColumn
            Get
                Return dcRedSoc_Ires
            End Get
        End Property

        Public ReadOnly Property SocNoOpColumn() As Global.System.Data.DataColumn
            Get
                Return dcSocNoOp
            End Get
        End Property

        Public ReadOnly Property RagSocColumn() As Global.System.Data.DataColumn
            Get
                Return dcRagSoc
            End Get
        End Property

        Public ReadOnly Property CodComRColumn() As Global.System.Data.DataColumn
            Get
                Return dcCodComR
            End Get
        End Property

        Public ReadOnly Property ComResColumn() As Global.System.Data.DataColumn
            Get
                Return dcComRes
            End Get
        End Property

        Public ReadOnly Property ProResColumn() As Global.System.Data.DataColumn
            Get
                Return dcProRes
            End Get
        End Property

        Public ReadOnly Property IndResColumn() As Global.System.Data.DataColumn
            Get
                Return dcIndRes
            End Get
        End Property

        Public ReadOnly Property CapResColumn() As Global.System.Data.DataColumn
            Get
                Return dcCapRes
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichRedColumn() As Global.System.Data.DataColumn
            Get
                Return dcPrgTipoDichRed
            End Get
        End Property

        Public ReadOnly Property PartAgevZFUColumn() As Global.System.Data.DataColumn
            Get
                Return dcPartAgevZFU
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Mirrors Rows.Count. The count includes rows marked deleted that are still waiting for
        ''' AcceptChanges, while Remove_750_056Row takes rows out at once.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast works because NewRowFromBuilder makes every row of this table a _750_056Row. An
        ''' index outside 0 to Count - 1 raises IndexOutOfRangeException from the row collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_056Row
            Get
                Return CType(MyBase.Rows(index), _750_056Row)
            End Get
        End Property

        ''' <summary>
        ''' Crea una copia della tabella corrente
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' InitVars on the copy points its column fields at the copy's own columns, so rows of
            ' the copy read and write the copy rather than the source table.
            Dim cln As _750_056DataTable = CType(MyBase.Clone, _750_056DataTable)
            cln.InitVars()
            Return cln
        End Function

#Region " Creazione di una nuova riga "

        ''' <summary>
        ''' NewRow builds the row through NewRowFromBuilder, so the cast cannot fail. The row is
        ''' detached: it already holds its Sys_Identity number but belongs to no row collection
        ''' until Add_750_056Row.
        ''' </summary>
        Public Function New_750_056Row() As _750_056Row
            Return CType(MyBase.NewRow, _750_056Row)
        End Function

#End Region

#Region " Rimozione di una riga della tabella "

        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the change in one step. The row leaves the table
        ''' at once and no Deleted state remains for GetChanges to report.
        ''' </summary>
        Public Sub Remove_750_056Row(ByVal row As _750_056Row)
            MyBase.Rows.Remove(row)
        End Sub

#End Region

#Region " Aggiunta di una riga alla tabella "

        ''' <summary>
        ''' Rows.Add checks the row against the table's rules. A row that repeats an existing
        ''' five-part key raises ConstraintException, a null Sys_NumDic raises
        ''' NoNullAllowedException, and a row created by another table raises ArgumentException.
        ''' </summary>
        Public Sub Add_750_056Row(ByVal row As _750_056Row)
            MyBase.Rows.Add(row)
        End Sub

#End Region

#Region " Creazione dell'enumeratore "

        ''' <summary>
        ''' Returns the row collection's own enumerator. For Each over the table therefore yields
        ''' every row as Object, including rows marked deleted, and reading a property of such a row
        ''' throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator()
        End Function

#End Region

#Region " Override dei metodi necessari per la creazione delle nuove righe "

        ''' <summary>
        ''' Ritorna il tipo della riga
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' DataTable calls this for every row it creates, whether through NewRow, loading or
            ' merging. This is what lets Item, New_750_056Row and FindByKey cast their results to
            ' _750_056Row.
            Return New _750_056Row(builder)
        End Function

        ''' <summary>
        ''' Ritorna il tipo della riga
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells DataTable which type to use for the row arrays it builds, so those arrays hold
            ' _750_056Row objects.
            Return GetType(_750_056Row)
        End Function

#End Region

        ''' <summary>
        ''' Example: FindByKey("A1", "B", "C", "001", 7) looks for the row whose key columns hold
        ''' those five values, and swapping two string arguments looks for a different key.
        ''' Sys_Identity is passed as Integer to match the Int32 column. Rows.Find raises
        ''' MissingPrimaryKeyException if the table has no primary key.
        ''' </summary>
        Public Overloads Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_056Row
            ' Rows.Find needs the primary key set in InitClass, and the values must follow bridator
            ' column order exactly. If no row matches, the method returns Nothing.
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_056Row)
        End Function

    End Class

    ''' <summary>
    ''' Typed row. Each getter reads the raw cell through the table's column field and passes it,
    ''' with the column name, to a base helper of the matching type. Each setter passes the current
    ''' cell value, the new value and the column name to SetField. The Hc2 and RedIrp_Flag setters
    ''' first check the value against an allowed list.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_056Row : Inherits DataRowBase
        ''' <summary>
        ''' Set once in the constructor and never changed, so a row always reads through the table
        ''' that created it.
        ''' </summary>
        Dim dt750_056 As _750_056DataTable

        ''' <summary>
        ''' Called from NewRowFromBuilder. The builder carries the owning table, which is why
        ''' Me.Table can be read here.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The table reference is cached once. Each property reaches bridator column through the
            ' table's fields, so those fields must be bound before the rows are used.
            Me.dt750_056 = CType(Me.Table, _750_056DataTable)
        End Sub

        ''' <summary>
        ''' The getter passes Me(column), which is DBNull for an empty cell, so GetFieldString
        ''' decides how an empty FLAG reads back. The same get and set pattern repeats for every
        ''' column below.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.FLAGColumn), dt750_056.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' SetField gets the cell's current value first, then the new value, then the
                ' column name. Every setter in this class uses that argument order.
                Me.SetField(Me(dt750_056.FLAGColumn), Value, dt750_056.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.DatVarColumn), dt750_056.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.DatVarColumn), Value, dt750_056.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.OraVarColumn), dt750_056.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.OraVarColumn), Value, dt750_056.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.FlagEditColumn), dt750_056.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.FlagEditColumn), Value, dt750_056.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' First of the five primary-key parts. Outside BeginEdit, changing it on a row already in
        ''' the table is checked against the key at once, so a value that makes the row equal
        ''' another row raises ConstraintException.
        ''' </summary>
        Public Property ChiavePadreDic() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.ChiavePadreDicColumn), dt750_056.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.ChiavePadreDicColumn), Value, dt750_056.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.ChiavePadreCustomColumn), dt750_056.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.ChiavePadreCustomColumn), Value, dt750_056.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.ChiaveCustomColumn), dt750_056.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.ChiaveCustomColumn), Value, dt750_056.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodFis is tagged PK in InitClass but lies outside the enforced key, so two rows may
        ''' share the same CodFis.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.CodFisColumn), dt750_056.CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.CodFisColumn), Value, dt750_056.CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property SubIns() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.SubInsColumn), dt750_056.SubInsColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.SubInsColumn), Value, dt750_056.SubInsColumn.ColumnName)
            End Set
        End Property

        Public Property Provenienza() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_056.ProvenienzaColumn), dt750_056.ProvenienzaColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_056.ProvenienzaColumn), Value, dt750_056.ProvenienzaColumn.ColumnName)
            End Set
        End Property

        Public Property Calc_H() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_056.Calc_HColumn), dt750_056.Calc_HColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_056.Calc_HColumn), Value, dt750_056.Calc_HColumn.ColumnName)
            End Set
        End Property

        Public Property CodAna() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.CodAnaColumn), dt750_056.CodAnaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.CodAnaColumn), Value, dt750_056.CodAnaColumn.ColumnName)
            End Set
        End Property

        Public Property DatVarAna() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.DatVarAnaColumn), dt750_056.DatVarAnaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.DatVarAnaColumn), Value, dt750_056.DatVarAnaColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarAna() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.OraVarAnaColumn), dt750_056.OraVarAnaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.OraVarAnaColumn), Value, dt750_056.OraVarAnaColumn.ColumnName)
            End Set
        End Property

        Public Property DatVarCar() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.DatVarCarColumn), dt750_056.DatVarCarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.DatVarCarColumn), Value, dt750_056.DatVarCarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarCar() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.OraVarCarColumn), dt750_056.OraVarCarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.OraVarCarColumn), Value, dt750_056.OraVarCarColumn.ColumnName)
            End Set
        End Property

        Public Property PartNoAnag() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.PartNoAnagColumn), dt750_056.PartNoAnagColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.PartNoAnagColumn), Value, dt750_056.PartNoAnagColumn.ColumnName)
            End Set
        End Property

        Public Property BarISA() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.BarISAColumn), dt750_056.BarISAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.BarISAColumn), Value, dt750_056.BarISAColumn.ColumnName)
            End Set
        End Property

        Public Property CodAtt() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.CodAttColumn), dt750_056.CodAttColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.CodAttColumn), Value, dt750_056.CodAttColumn.ColumnName)
            End Set
        End Property

        Public Property Hc2() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.Hc2Column), dt750_056.Hc2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' A value is stored only when bridator text occurs somewhere inside the list "
                ' |1|2|4|5|7|8". Any other value leaves the field unchanged, and the setter does
                ' not throw, so a caller can only spot the rejection by reading Hc2 back. A single
                ' space is in the list, so a blank choice is accepted. Value.ToString runs before
                ' the check, so assigning Nothing raises NullReferenceException here rather than
                ' showing the message.
                If (" |1|2|4|5|7|8".Contains(Value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Hc2 della tabella 750_056", Value.ToString))
                Else
                    Me.SetField(Me(dt750_056.Hc2Column), Value, dt750_056.Hc2Column.ColumnName)
                End If
            End Set
        End Property

        Public Property Hc3() As Decimal
            Get
                Return Me.GetFieldDec(Me(dt750_056.Hc3Column), dt750_056.Hc3Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(dt750_056.Hc3Column), Value, dt750_056.Hc3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload matches the plain getter except that bolNegative is passed on to
        ''' GetFieldDec, which decides the result. Visual Basic tells Hc3 and Hc3(True) apart by
        ''' their argument count.
        ''' </summary>
        Public ReadOnly Property Hc3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dt750_056.Hc3Column), dt750_056.Hc3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RedSoc() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.RedSocColumn), dt750_056.RedSocColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_056.RedSocColumn), Value, dt750_056.RedSocColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same overload pattern as Hc3(bolNegative), through GetFieldlong. Hc4, Hc6, Hc7, Hc8,
        ''' OrdFondi, RedSoc_Ires and SocNoOp repeat it.
        ''' </summary>
        Public ReadOnly Property RedSoc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.RedSocColumn), dt750_056.RedSocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Hc4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.Hc4Column), dt750_056.Hc4Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_056.Hc4Column), Value, dt750_056.Hc4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Hc4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.Hc4Column), dt750_056.Hc4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike Hc2, this setter applies no list check. The column's one-character MaxLength is
        ''' the only limit set in this code.
        ''' </summary>
        Public Property Hc5() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.Hc5Column), dt750_056.Hc5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.Hc5Column), Value, dt750_056.Hc5Column.ColumnName)
            End Set
        End Property

        Public Property Hc6() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.Hc6Column), dt750_056.Hc6Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_056.Hc6Column), Value, dt750_056.Hc6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Hc6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.Hc6Column), dt750_056.Hc6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Hc7() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.Hc7Column), dt750_056.Hc7Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_056.Hc7Column), Value, dt750_056.Hc7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Hc7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.Hc7Column), dt750_056.Hc7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Hc8() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.Hc8Column), dt750_056.Hc8Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_056.Hc8Column), Value, dt750_056.Hc8Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Hc8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.Hc8Column), dt750_056.Hc8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OrdFondi() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.OrdFondiColumn), dt750_056.OrdFondiColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_056.OrdFondiColumn), Value, dt750_056.OrdFondiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OrdFondi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.OrdFondiColumn), dt750_056.OrdFondiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RedIrp_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_056.RedIrp_FlagColumn), dt750_056.RedIrp_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Short.ToString never returns Nothing, so this check always runs. Only 0 and 1
                ' pass: for 2, "2" does not occur in "0|1", so a message box reports it and the
                ' stored value is left unchanged. The setter does not throw, so a caller sees the
                ' rejection only by reading the property back.
                If ("0|1".Contains(Value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RedIrp_Flag della tabella 750_056", Value.ToString))
                Else
                    Me.SetField(Me(dt750_056.RedIrp_FlagColumn), Value, dt750_056.RedIrp_FlagColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property RedSoc_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.RedSoc_IresColumn), dt750_056.RedSoc_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_056.RedSoc_IresColumn), Value, dt750_056.RedSoc_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RedSoc_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.RedSoc_IresColumn), dt750_056.RedSoc_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SocNoOp() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.SocNoOpColumn), dt750_056.SocNoOpColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_056.SocNoOpColumn), Value, dt750_056.SocNoOpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SocNoOp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_056.SocNoOpColumn), dt750_056.SocNoOpColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Assigning more than 35 characters fails on the column's MaxLength, not in this property.
        ''' </summary>
        Public Property RagSoc() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.RagSocColumn), dt750_056.RagSocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.RagSocColumn), Value, dt750_056.RagSocColumn.ColumnName)
            End Set
        End Property

        Public Property CodComR() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.CodComRColumn), dt750_056.CodComRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.CodComRColumn), Value, dt750_056.CodComRColumn.ColumnName)
            End Set
        End Property

        Public Property ComRes() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.ComResColumn), dt750_056.ComResColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.ComResColumn), Value, dt750_056.ComResColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ProRes is limited to two characters by its column.
        ''' </summary>
        Public Property ProRes() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.ProResColumn), dt750_056.ProResColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.ProResColumn), Value, dt750_056.ProResColumn.ColumnName)
            End Set
        End Property

        Public Property IndRes() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.IndResColumn), dt750_056.IndResColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.IndResColumn), Value, dt750_056.IndResColumn.ColumnName)
            End Set
        End Property

        Public Property CapRes() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.CapResColumn), dt750_056.CapResColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.CapResColumn), Value, dt750_056.CapResColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichRed() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_056.PrgTipoDichRedColumn), dt750_056.PrgTipoDichRedColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_056.PrgTipoDichRedColumn), Value, dt750_056.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property

        Public Property PartAgevZFU() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.PartAgevZFUColumn), dt750_056.PartAgevZFUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.PartAgevZFUColumn), Value, dt750_056.PartAgevZFUColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A primary-key part. As a string column it is limited to three characters, and changing
        ''' it is checked against the key just like ChiavePadreDic.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(dt750_056.Sys_NumArcColumn), dt750_056.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_056.Sys_NumArcColumn), Value, dt750_056.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Writable even though the column auto-increments. An assigned value replaces the
        ''' generated one and must still keep the five-part key unique within the table.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(dt750_056.Sys_IdentityColumn), dt750_056.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Me(dt750_056.Sys_IdentityColumn), Value, dt750_056.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Must be set before the row is added, because the column rejects null and has no default
        ''' value.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(dt750_056.Sys_NumDicColumn), dt750_056.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Me(dt750_056.Sys_NumDicColumn), Value, dt750_056.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
