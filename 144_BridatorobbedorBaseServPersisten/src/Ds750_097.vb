' Builds a typed data set with one table, "750_097", whose rows expose many amount, year, flag and
' key columns through typed properties resting on the DataSetBase, DataTableBase and DataRowBase
' helpers. A new instance gets its table from InitClass. A deserialized one rebuilds it from the
' "XmlSchema" entry, then InitVars points the dt750_097 field at it. The table makes _750_097Row
' objects through NewRowFromBuilder, and each row keeps its table so accessors can reach column
' objects. Accessors read the column, pass it with its name to GetField or SetField, and write the
' value back.
Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.IO
Imports System
Imports System.Data
Imports Microsoft.VisualBasic

<Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_097
    Inherits DataSetBase
    ''' <summary>
    ''' Set by InitClass for a new instance and by InitVars after deserialization or Clone. It stays
    ''' Nothing when the data set holds no table named "750_097", and the _750_097 property hands it
    ''' out as it stands.
    ''' </summary>
    Private dt750_097 As _750_097DataTable

    ''' <summary>
    ''' Used for a new, empty data set. The base constructor runs first and InitClass then adds the
    ''' typed table, so _750_097 returns a usable table as soon as New returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Formatter entry point for deserialization. It rebuilds the schema from the "XmlSchema" entry
    ''' when that entry holds a string, and falls back to InitClass when it holds Nothing. The
    ''' serialized data is loaded last, once the tables exist to receive it.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' GetValue throws a SerializationException when the info has no "XmlSchema" entry at all.
        ' A stored Nothing passes through CStr as Nothing and sends control to the Else branch.
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
        If Not (strSchema Is Nothing) Then
            ' The schema text is parsed into a scratch DataSet first, so its table list, name and
            ' EnforceConstraints can be read before anything is added to this instance.
            Dim ds As New DataSet()
            ' ReadXmlSchema reads structure only, no rows, so the scratch set is empty of data. A
            ' malformed schema string makes it throw, and construction fails before any table is
            ' added here.
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The typed table is added before Merge on purpose. Merge then finds an existing
            ' table named "750_097" and fills bridator columns, instead of adding a plain DataTable
            ' that the cast in InitVars would reject.
            If (Not ds.Tables("750_097") Is Nothing) Then
                ' This table constructor does not call InitClass, so bridator columns come from the
                ' Merge below with MissingSchemaAction.Add.
                Me.Tables.Add(New _750_097DataTable(ds.Tables("750_097")))
            End If
            ' The name comes from the serialized schema. A data set serialized under another
            ' DataSetName therefore keeps that name here, not the "ds750_097" that InitClass
            ' assigns.
            MyBase.DataSetName = ds.DataSetName
            ' Copied from the scratch set so this instance carries the same constraint setting as
            ' the one that was serialized.
            EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False and MissingSchemaAction.Add, Merge copies in the scratch
            ' set's columns, constraints and any other tables this instance lacks. The scratch set
            ' holds no rows, so only schema arrives through this call.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars has to run after Merge, because only then do the table and its columns
            ' exist. If the schema named no "750_097" table, the field ends up as Nothing.
            Me.InitVars()
        Else
            ' Without a schema, the instance is built the same way the parameterless constructor
            ' builds it.
            Me.InitClass()
        End If
        ' DataSet.GetSerializationData reads the serialized rows from info into the tables present
        ' at this point. It therefore comes after both branches above, which are what put the
        ' typed table in place.
        GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Re-reads the table reference from Tables by name, then lets the table refresh its own column
    ''' fields. Being Friend, it can be called from anywhere in this assembly, as the serialization
    ''' constructor and Clone do here.
    ''' </summary>
    Friend Sub InitVars()
        ' Tables("750_097") returns Nothing when no table has that name, and CType of Nothing is
        ' Nothing. A table with that name but a different runtime type makes this cast throw
        ' InvalidCastException.
        dt750_097 = CType(Tables("750_097"), _750_097DataTable)
        ' The guard skips the table's own InitVars when the lookup found nothing, so a data set
        ' without this table still finishes initialising without an exception.
        If Not dt750_097 Is Nothing Then dt750_097.InitVars()
    End Sub

    ''' <summary>
    ''' Builds the schema for a new instance. It names the data set, turns on constraint checking
    ''' and adds one typed table, whose parameterless constructor also runs the table's InitClass.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ds750_097"
        ' With EnforceConstraints True, adding or changing a row that breaks a unique or
        ' foreign-key constraint throws immediately rather than at a later re-enable.
        EnforceConstraints = True
        ' The field is assigned before Tables.Add, so the field and the collection refer to the
        ' same instance. Tables.Add throws if a table named "750_097" is already present, so this
        ' method must run only on a data set that lacks it.
        dt750_097 = New _750_097DataTable()
        Tables.Add(dt750_097)
    End Sub

    ''' <summary>
    ''' Returning False tells designer and serialization code not to persist the Tables collection
    ''' as a property value. The table comes back through InitClass or through the schema path in
    ''' the serialization constructor instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The same for Relations. InitClass adds no relation, so there is nothing to persist.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Finds a table by its exact runtime type, walking Tables in order and returning the first
    ''' match. A subclass or base class of objtype does not match. For example,
    ''' GetType(_750_097DataTable) returns the typed table, while GetType(DataTableBase) matches no
    ''' table whose runtime type is a subclass of it.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim dt As DataTable
        ' A plain enumerator over Tables. Adding or removing a table while the loop runs makes
        ' MoveNext throw.
        Dim it As System.Collections.IEnumerator = Tables.GetEnumerator
        While it.MoveNext()
            dt = CType(it.Current, DataTable)
            ' Object.Equals on two Type objects is an exact type comparison. A Nothing objtype
            ' matches no table, since GetType on a table is never Nothing.
            If Object.Equals(dt.GetType, objtype) Then
                ' If the matching table does not derive from DataTableBase, for example a plain
                ' DataTable added by Merge, this cast throws InvalidCastException rather than
                ' returning Nothing.
                Return CType(dt, DataTableBase)
            End If
        End While
        ' Reached when no table's type matched, including when Tables is empty.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field, not a fresh lookup in Tables, so its result is whatever the last
    ''' InitClass or InitVars stored.
    ''' </summary>
    Public ReadOnly Property _750_097() As _750_097DataTable
        Get
            Return dt750_097
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone copies structure without rows and returns an instance of this same runtime
    ''' type, which is what lets the CType succeed.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_097 = CType(MyBase.Clone, ds750_097)
        ' The copy's dt750_097 field is refreshed from the copy's own Tables. Its _750_097
        ' property then returns the copy's table, not one left over from the copy's construction.
        cln.InitVars()
        Return cln
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_097DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Used by the data set's InitClass. It names the table "750_097", builds its columns
        ''' through InitClass, then assigns the base-class settings.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_097")
            InitClass()
            ' These settings are assigned after InitClass. The constructor below assigns the same
            ' values, so a table made either way carries identical settings.
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub


        ''' <summary>
        ''' Reads only TableName from the given table, and no columns or rows are copied from it. A
        ''' Nothing argument throws NullReferenceException while the base constructor's argument is
        ''' evaluated.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Same values as the parameterless constructor. When one list changes, the other has
            ' to change with it, or deserialized tables would differ from new ones.
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub


    End Class

End Class

Partial Public Class ds750_097
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
	
	'''<summary>
	'''Represents the strongly named DataTable class.
	'''</summary>
	Partial Public Class _750_097DataTable
		Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
		Implements System.Collections.IEnumerable
		
		''' <summary>
		''' Each Column property returns the DataColumn held in its dc field, with no lookup by
		''' name. Row accessors use these objects to index the row and their ColumnName to label
		''' values for the base helpers.
		''' </summary>
		Public ReadOnly Property FLAGColumn() As Data.DataColumn
			Get
				Return Me.dcFLAG
			End Get
		End Property
		
		''' <summary>
		''' DatVar and OraVar are two separate columns with one property each, and neither value is
		''' derived from the other here.
		''' </summary>
		Public ReadOnly Property DatVarColumn() As Data.DataColumn
			Get
				Return Me.dcDatVar
			End Get
		End Property
		
		Public ReadOnly Property OraVarColumn() As Data.DataColumn
			Get
				Return Me.dcOraVar
			End Get
		End Property
		
		''' <summary>
		''' FlagEditColumn is exposed like the other columns. Reading it through the property does
		''' not change any row.
		''' </summary>
		Public ReadOnly Property FlagEditColumn() As Data.DataColumn
			Get
				Return Me.dcFlagEdit
			End Get
		End Property
		
		''' <summary>
		''' ChiavePadreDic, ChiavePadreCustom, ChiaveCustom and ChiaveMov, together with Sys_NumArc
		''' further down, are the five values FindByKey passes to Rows.Find, in that order.
		''' </summary>
		Public ReadOnly Property ChiavePadreDicColumn() As Data.DataColumn
			Get
				Return Me.dcChiavePadreDic
			End Get
		End Property
		
		Public ReadOnly Property ChiavePadreCustomColumn() As Data.DataColumn
			Get
				Return Me.dcChiavePadreCustom
			End Get
		End Property
		
		Public ReadOnly Property ChiaveCustomColumn() As Data.DataColumn
			Get
				Return Me.dcChiaveCustom
			End Get
		End Property
		
		Public ReadOnly Property ChiaveMovColumn() As Data.DataColumn
			Get
				Return Me.dcChiaveMov
			End Get
		End Property
		
		''' <summary>
		''' TipoColumn and KeyDescrColumn return their own column objects, and neither is part of
		''' the five values FindByKey uses.
		''' </summary>
		Public ReadOnly Property TipoColumn() As Data.DataColumn
			Get
				Return Me.dcTipo
			End Get
		End Property
		
		Public ReadOnly Property KeyDescrColumn() As Data.DataColumn
			Get
				Return Me.dcKeyDescr
			End Get
		End Property
		
		''' <summary>
		''' The U columns that follow are separate columns, each exposed through its own property.
		''' This class computes none of them from another.
		''' </summary>
		Public ReadOnly Property U1c2Column() As Data.DataColumn
			Get
				Return Me.dcU1c2
			End Get
		End Property
		
		Public ReadOnly Property CalcoloColumn() As Data.DataColumn
			Get
				Return Me.dcCalcolo
			End Get
		End Property
		
		Public ReadOnly Property U1DesColumn() As Data.DataColumn
			Get
				Return Me.dcU1Des
			End Get
		End Property
		
		Public ReadOnly Property U2Column() As Data.DataColumn
			Get
				Return Me.dcU2
			End Get
		End Property
		
		Public ReadOnly Property U3Column() As Data.DataColumn
			Get
				Return Me.dcU3
			End Get
		End Property
		
		''' <summary>
		''' U5DiCui, U5DiCui2 and U5DiCuiB2 through U5DiCuiF2 are seven distinct columns, and U5
		''' below is an eighth. Assigning one leaves the rest unchanged.
		''' </summary>
		Public ReadOnly Property U5DiCuiColumn() As Data.DataColumn
			Get
				Return Me.dcU5DiCui
			End Get
		End Property
		
		Public ReadOnly Property U5DiCui2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCui2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiB2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiB2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiC2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiC2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiD2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiD2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiE2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiE2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiF2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiF2
			End Get
		End Property
		
		Public ReadOnly Property U5Column() As Data.DataColumn
			Get
				Return Me.dcU5
			End Get
		End Property
		
		Public ReadOnly Property U6Column() As Data.DataColumn
			Get
				Return Me.dcU6
			End Get
		End Property
		
		''' <summary>
		''' The Prec columns, such as U6Prec here and U7Prec, U8Prec, U9Prec and U11Prec below, each
		''' have their own dc field. Reading U6 does not consult U6Prec.
		''' </summary>
		Public ReadOnly Property U6PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU6Prec
			End Get
		End Property
		
		''' <summary>
		''' The U7 group, from U7Rit to U7Prec, is eight columns with one property each.
		''' </summary>
		Public ReadOnly Property U7RitColumn() As Data.DataColumn
			Get
				Return Me.dcU7Rit
			End Get
		End Property
		
		Public ReadOnly Property U7IvaPerAccColumn() As Data.DataColumn
			Get
				Return Me.dcU7IvaPerAcc
			End Get
		End Property
		
		Public ReadOnly Property U7IvaSalColumn() As Data.DataColumn
			Get
				Return Me.dcU7IvaSal
			End Get
		End Property
		
		Public ReadOnly Property U7IresAccColumn() As Data.DataColumn
			Get
				Return Me.dcU7IresAcc
			End Get
		End Property
		
		Public ReadOnly Property U7IresSalColumn() As Data.DataColumn
			Get
				Return Me.dcU7IresSal
			End Get
		End Property
		
		Public ReadOnly Property U7ImpSostColumn() As Data.DataColumn
			Get
				Return Me.dcU7ImpSost
			End Get
		End Property
		
		Public ReadOnly Property U7IrapColumn() As Data.DataColumn
			Get
				Return Me.dcU7Irap
			End Get
		End Property
		
		Public ReadOnly Property U7PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU7Prec
			End Get
		End Property
		
		Public ReadOnly Property U8Column() As Data.DataColumn
			Get
				Return Me.dcU8
			End Get
		End Property
		
		Public ReadOnly Property U8PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU8Prec
			End Get
		End Property
		
		''' <summary>
		''' U9c1 and U9c3 are the two U9 columns exposed here, plus U9Prec.
		''' </summary>
		Public ReadOnly Property U9c1Column() As Data.DataColumn
			Get
				Return Me.dcU9c1
			End Get
		End Property
		
		Public ReadOnly Property U9c3Column() As Data.DataColumn
			Get
				Return Me.dcU9c3
			End Get
		End Property
		
		Public ReadOnly Property U9PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU9Prec
			End Get
		End Property
		
		Public ReadOnly Property U10Column() As Data.DataColumn
			Get
				Return Me.dcU10
			End Get
		End Property
		
		Public ReadOnly Property U11Column() As Data.DataColumn
			Get
				Return Me.dcU11
			End Get
		End Property
		
		Public ReadOnly Property U11PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU11Prec
			End Get
		End Property
		
		Public ReadOnly Property U12Column() As Data.DataColumn
			Get
				Return Me.dcU12
			End Get
		End Property
		
		''' <summary>
		''' U12daF24 sits beside U12, and further down U12DiCuiArt1D3 and U12NoF24 are further U12
		''' columns with their own fields.
		''' </summary>
		Public ReadOnly Property U12daF24Column() As Data.DataColumn
			Get
				Return Me.dcU12daF24
			End Get
		End Property
		
		''' <summary>
		''' U17DiCuic1 through U17DiCuic11 are eleven separate columns. The row class reads and
		''' writes each one through its own accessor pair.
		''' </summary>
		Public ReadOnly Property U17DiCuic1Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic1
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic2Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic2
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic3Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic3
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic4Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic4
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic5Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic5
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic6Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic6
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic7Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic7
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic8Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic8
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic9Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic9
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic10Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic10
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic11Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic11
			End Get
		End Property
		
		''' <summary>
		''' S10_1_ResF24 and S11DiCuiIres are read as Long by the row accessors below.
		''' </summary>
		Public ReadOnly Property S10_1_ResF24Column() As Data.DataColumn
			Get
				Return Me.dcS10_1_ResF24
			End Get
		End Property
		
		Public ReadOnly Property S11DiCuiIresColumn() As Data.DataColumn
			Get
				Return Me.dcS11DiCuiIres
			End Get
		End Property
		
		''' <summary>
		''' TrasfF24_1 to TrasfF24_3 open a numbered series that TrasfF24_4 through TrasfF24_11
		''' continue further down. The properties are not grouped in numeric order, so look them up
		''' by name.
		''' </summary>
		Public ReadOnly Property TrasfF24_1Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_1
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_2Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_2
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_3Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_3
			End Get
		End Property
		
		''' <summary>
		''' DiCuiRegIst, DiCui2007Aut and DiCui2007Ist are three separate columns that the row class
		''' exposes as Long.
		''' </summary>
		Public ReadOnly Property DiCuiRegIstColumn() As Data.DataColumn
			Get
				Return Me.dcDiCuiRegIst
			End Get
		End Property
		
		Public ReadOnly Property DiCui2007AutColumn() As Data.DataColumn
			Get
				Return Me.dcDiCui2007Aut
			End Get
		End Property
		
		Public ReadOnly Property DiCui2007IstColumn() As Data.DataColumn
			Get
				Return Me.dcDiCui2007Ist
			End Get
		End Property
		
		''' <summary>
		''' ContrCO2_50, ContrCO2_95 and ContrCO2_120 are three distinct columns. No percentage is
		''' applied by the accessors that use them.
		''' </summary>
		Public ReadOnly Property ContrCO2_50Column() As Data.DataColumn
			Get
				Return Me.dcContrCO2_50
			End Get
		End Property
		
		Public ReadOnly Property ContrCO2_95Column() As Data.DataColumn
			Get
				Return Me.dcContrCO2_95
			End Get
		End Property
		
		Public ReadOnly Property ContrCO2_120Column() As Data.DataColumn
			Get
				Return Me.dcContrCO2_120
			End Get
		End Property
		
		''' <summary>
		''' The roman suffixes I, II and III split each item into three separate columns. The row
		''' accessors read CreA9I to CreA3III as Decimal.
		''' </summary>
		Public ReadOnly Property CreA9IColumn() As Data.DataColumn
			Get
				Return Me.dcCreA9I
			End Get
		End Property
		
		Public ReadOnly Property CreA9IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreA9II
			End Get
		End Property
		
		Public ReadOnly Property CreA9IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreA9III
			End Get
		End Property
		
		Public ReadOnly Property CreA3IColumn() As Data.DataColumn
			Get
				Return Me.dcCreA3I
			End Get
		End Property
		
		Public ReadOnly Property CreA3IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreA3II
			End Get
		End Property
		
		Public ReadOnly Property CreA3IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreA3III
			End Get
		End Property
		
		''' <summary>
		''' The Anno columns, such as AnnoPersAltQua and AnnoSosCos, are read and written as String
		''' by the row class.
		''' </summary>
		Public ReadOnly Property AnnoPersAltQuaColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoPersAltQua
			End Get
		End Property
		
		Public ReadOnly Property AnnoSosCosColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoSosCos
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_4Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_4
			End Get
		End Property
		
		Public ReadOnly Property AnnoPresIstColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoPresIst
			End Get
		End Property
		
		Public ReadOnly Property CreB4IColumn() As Data.DataColumn
			Get
				Return Me.dcCreB4I
			End Get
		End Property
		
		Public ReadOnly Property CreB4IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreB4II
			End Get
		End Property
		
		Public ReadOnly Property CreB4IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreB4III
			End Get
		End Property
		
		Public ReadOnly Property AnnoInvColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoInv
			End Get
		End Property
		
		''' <summary>
		''' The CalCre columns are stored columns in their own right. Nothing in this class fills
		''' them from the matching Cre columns.
		''' </summary>
		Public ReadOnly Property CalCreA9IColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA9I
			End Get
		End Property
		
		Public ReadOnly Property CalCreA9IIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA9II
			End Get
		End Property
		
		Public ReadOnly Property CalCreA9IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA9III
			End Get
		End Property
		
		Public ReadOnly Property CalCreA3IColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA3I
			End Get
		End Property
		
		Public ReadOnly Property CalCreA3IIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA3II
			End Get
		End Property
		
		Public ReadOnly Property CalCreA3IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA3III
			End Get
		End Property
		
		Public ReadOnly Property AnnoCompC2Column() As Data.DataColumn
			Get
				Return Me.dcAnnoCompC2
			End Get
		End Property
		
		''' <summary>
		''' TotCreCorrA3 and TotCrePrec are stored values, not sums taken here over the CreA3
		''' columns.
		''' </summary>
		Public ReadOnly Property TotCreCorrA3Column() As Data.DataColumn
			Get
				Return Me.dcTotCreCorrA3
			End Get
		End Property
		
		Public ReadOnly Property TotCrePrecColumn() As Data.DataColumn
			Get
				Return Me.dcTotCrePrec
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_5Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_5
			End Get
		End Property
		
		''' <summary>
		''' IRataC, IIRataC and IIIRataC are three separate instalment columns, with AnnoC as a
		''' fourth column next to them.
		''' </summary>
		Public ReadOnly Property IRataCColumn() As Data.DataColumn
			Get
				Return Me.dcIRataC
			End Get
		End Property
		
		Public ReadOnly Property IIRataCColumn() As Data.DataColumn
			Get
				Return Me.dcIIRataC
			End Get
		End Property
		
		Public ReadOnly Property IIIRataCColumn() As Data.DataColumn
			Get
				Return Me.dcIIIRataC
			End Get
		End Property
		
		Public ReadOnly Property AnnoCColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoC
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_6Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_6
			End Get
		End Property
		
		Public ReadOnly Property D150EuroColumn() As Data.DataColumn
			Get
				Return Me.dcD150Euro
			End Get
		End Property
		
		Public ReadOnly Property AnnoCosD1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoCosD1
			End Get
		End Property
		
		''' <summary>
		''' CreC7I to CreC7III, and CalCreC7I to CalCreC7III after them, are six distinct columns.
		''' CalCreC7III is read as Short by the row class.
		''' </summary>
		Public ReadOnly Property CreC7IColumn() As Data.DataColumn
			Get
				Return Me.dcCreC7I
			End Get
		End Property
		
		Public ReadOnly Property CreC7IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreC7II
			End Get
		End Property
		
		Public ReadOnly Property CreC7IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreC7III
			End Get
		End Property
		
		Public ReadOnly Property CalCreC7IColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreC7I
			End Get
		End Property
		
		Public ReadOnly Property CalCreC7IIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreC7II
			End Get
		End Property
		
		Public ReadOnly Property CalCreC7IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreC7III
			End Get
		End Property
		
		''' <summary>
		''' The NoTrasfF24 columns, starting with NoTrasfF24C7, are exposed as String by the row
		''' class. They are separate from the numbered TrasfF24 columns.
		''' </summary>
		Public ReadOnly Property NoTrasfF24C7Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24C7
			End Get
		End Property
		
		Public ReadOnly Property AnnoInvA9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoInvA9
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24A9Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24A9
			End Get
		End Property
		
		Public ReadOnly Property RettCreditoColumn() As Data.DataColumn
			Get
				Return Me.dcRettCredito
			End Get
		End Property
		
		Public ReadOnly Property AnnoSosSpeColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoSosSpe
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_7Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_7
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_8Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_8
			End Get
		End Property
		
		Public ReadOnly Property AnnoInv62Column() As Data.DataColumn
			Get
				Return Me.dcAnnoInv62
			End Get
		End Property
		
		Public ReadOnly Property AnnoRicCreImpE9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRicCreImpE9
			End Get
		End Property
		
		Public ReadOnly Property AnnoRifCreD8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRifCreD8
			End Get
		End Property
		
		''' <summary>
		''' CredCedIntBancD, CredCedIntBancD2 and CredCedIntBancD3 are three columns whose
		''' properties sit apart in this list.
		''' </summary>
		Public ReadOnly Property CredCedIntBancDColumn() As Data.DataColumn
			Get
				Return Me.dcCredCedIntBancD
			End Get
		End Property
		
		Public ReadOnly Property U12DiCuiArt1D3Column() As Data.DataColumn
			Get
				Return Me.dcU12DiCuiArt1D3
			End Get
		End Property
		
		Public ReadOnly Property CredCedIntBancD3Column() As Data.DataColumn
			Get
				Return Me.dcCredCedIntBancD3
			End Get
		End Property
		
		Public ReadOnly Property AnnoRifCreD3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRifCreD3
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorrDiCuiColumn() As Data.DataColumn
			Get
				Return Me.dcTotCreCorrDiCui
			End Get
		End Property
		
		''' <summary>
		''' CredAnnCorr1 to CredAnnCorr3 are separate Long columns, one per number suffix.
		''' </summary>
		Public ReadOnly Property CredAnnCorr1Column() As Data.DataColumn
			Get
				Return Me.dcCredAnnCorr1
			End Get
		End Property
		
		Public ReadOnly Property CredAnnCorr2Column() As Data.DataColumn
			Get
				Return Me.dcCredAnnCorr2
			End Get
		End Property
		
		Public ReadOnly Property CredAnnCorr3Column() As Data.DataColumn
			Get
				Return Me.dcCredAnnCorr3
			End Get
		End Property
		
		Public ReadOnly Property AnnoErogLibColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoErogLib
			End Get
		End Property
		
		Public ReadOnly Property PerIniUtCredColumn() As Data.DataColumn
			Get
				Return Me.dcPerIniUtCred
			End Get
		End Property
		
		Public ReadOnly Property AnnoConcE4Column() As Data.DataColumn
			Get
				Return Me.dcAnnoConcE4
			End Get
		End Property
		
		Public ReadOnly Property AnnoCredG1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoCredG1
			End Get
		End Property
		
		Public ReadOnly Property PeriodoUtCreF9Column() As Data.DataColumn
			Get
				Return Me.dcPeriodoUtCreF9
			End Get
		End Property
		
		Public ReadOnly Property AnnoSostF9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoSostF9
			End Get
		End Property
		
		Public ReadOnly Property AnnoRicCreF1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRicCreF1
			End Get
		End Property
		
		Public ReadOnly Property AnnoSostCostiColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoSostCosti
			End Get
		End Property
		
		Public ReadOnly Property CredCedIntBancD2Column() As Data.DataColumn
			Get
				Return Me.dcCredCedIntBancD2
			End Get
		End Property
		
		Public ReadOnly Property AnnoSostSpesaB9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoSostSpesaB9
			End Get
		End Property
		
		Public ReadOnly Property AnnoH4Column() As Data.DataColumn
			Get
				Return Me.dcAnnoH4
			End Get
		End Property
		
		''' <summary>
		''' RataIH4 to RataVH4 are five instalment columns. FlagRataIH4 to FlagRataVH4, further
		''' down, pair with them by suffix but are separate columns.
		''' </summary>
		Public ReadOnly Property RataIH4Column() As Data.DataColumn
			Get
				Return Me.dcRataIH4
			End Get
		End Property
		
		Public ReadOnly Property RataIIH4Column() As Data.DataColumn
			Get
				Return Me.dcRataIIH4
			End Get
		End Property
		
		Public ReadOnly Property RataIIIH4Column() As Data.DataColumn
			Get
				Return Me.dcRataIIIH4
			End Get
		End Property
		
		Public ReadOnly Property RataIVH4Column() As Data.DataColumn
			Get
				Return Me.dcRataIVH4
			End Get
		End Property
		
		Public ReadOnly Property RataVH4Column() As Data.DataColumn
			Get
				Return Me.dcRataVH4
			End Get
		End Property
		
		Public ReadOnly Property Anno3HColumn() As Data.DataColumn
			Get
				Return Me.dcAnno3H
			End Get
		End Property
		
		''' <summary>
		''' RataI3H to RataV3H mirror the H4 instalments in a separate set of five columns.
		''' </summary>
		Public ReadOnly Property RataI3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataI3H
			End Get
		End Property
		
		Public ReadOnly Property RataII3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataII3H
			End Get
		End Property
		
		Public ReadOnly Property RataIII3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataIII3H
			End Get
		End Property
		
		Public ReadOnly Property RataIV3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataIV3H
			End Get
		End Property
		
		Public ReadOnly Property RataV3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataV3H
			End Get
		End Property
		
		Public ReadOnly Property AnnoH8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoH8
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredH8Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredH8
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredH9Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredH9
			End Get
		End Property
		
		Public ReadOnly Property AnnoI1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoI1
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredI1Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredI1
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredI6Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredI6
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredI7Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredI7
			End Get
		End Property
		
		Public ReadOnly Property AnnoI8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoI8
			End Get
		End Property
		
		''' <summary>
		''' The L1 columns come in groups of a DiCuiCred or CredInvet column followed by three
		''' instalment columns, such as RataIMezzL1 to RataIIIMezzL1. Each is its own column.
		''' </summary>
		Public ReadOnly Property DiCuiCredMezzL1Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredMezzL1
			End Get
		End Property
		
		Public ReadOnly Property RataIMezzL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIMezzL1
			End Get
		End Property
		
		Public ReadOnly Property RataIIMezzL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIIMezzL1
			End Get
		End Property
		
		Public ReadOnly Property RataIIIMezzL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIIIMezzL1
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredSismaL1Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredSismaL1
			End Get
		End Property
		
		Public ReadOnly Property RataISismaL1Column() As Data.DataColumn
			Get
				Return Me.dcRataISismaL1
			End Get
		End Property
		
		Public ReadOnly Property RataIISismaL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIISismaL1
			End Get
		End Property
		
		Public ReadOnly Property RataIIISismaL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIIISismaL1
			End Get
		End Property
		
		Public ReadOnly Property CredInvetTecnL1Column() As Data.DataColumn
			Get
				Return Me.dcCredInvetTecnL1
			End Get
		End Property
		
		Public ReadOnly Property RataITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcRataITecnL1
			End Get
		End Property
		
		Public ReadOnly Property RataIITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIITecnL1
			End Get
		End Property
		
		Public ReadOnly Property RataIIITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIIITecnL1
			End Get
		End Property
		
		Public ReadOnly Property AnnoL1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoL1
			End Get
		End Property
		
		''' <summary>
		''' NumRateL3 holds an instalment count in its own column, apart from RataIL3 to RataIIIL3.
		''' Changing one does not change the others.
		''' </summary>
		Public ReadOnly Property NumRateL3Column() As Data.DataColumn
			Get
				Return Me.dcNumRateL3
			End Get
		End Property
		
		Public ReadOnly Property RataIL3Column() As Data.DataColumn
			Get
				Return Me.dcRataIL3
			End Get
		End Property
		
		Public ReadOnly Property RataIIL3Column() As Data.DataColumn
			Get
				Return Me.dcRataIIL3
			End Get
		End Property
		
		Public ReadOnly Property RataIIIL3Column() As Data.DataColumn
			Get
				Return Me.dcRataIIIL3
			End Get
		End Property
		
		Public ReadOnly Property AnnoL3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoL3
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_9Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_9
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24H8Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24H8
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24H9Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24H9
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF2481Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF2481
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24H4Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24H4
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24H3Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24H3
			End Get
		End Property
		
		''' <summary>
		''' CalU5 is a stored column, not a value recomputed here from U5.
		''' </summary>
		Public ReadOnly Property CalU5Column() As Data.DataColumn
			Get
				Return Me.dcCalU5
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24F9Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24F9
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24C4Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24C4
			End Get
		End Property
		
		Public ReadOnly Property U12NoF24Column() As Data.DataColumn
			Get
				Return Me.dcU12NoF24
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_10Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_10
			End Get
		End Property
		
		Public ReadOnly Property AnnoM4Column() As Data.DataColumn
			Get
				Return Me.dcAnnoM4
			End Get
		End Property
		
		Public ReadOnly Property AnnoI2Column() As Data.DataColumn
			Get
				Return Me.dcAnnoI2
			End Get
		End Property
		
		Public ReadOnly Property DatPresDichI2Column() As Data.DataColumn
			Get
				Return Me.dcDatPresDichI2
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24L3Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24L3
			End Get
		End Property
		
		''' <summary>
		''' FlagRataIL3 to FlagRataIIIL3 are read and written as Short by the row class.
		''' </summary>
		Public ReadOnly Property FlagRataIL3Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIL3
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIL3Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIL3
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIIL3Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIIL3
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorrL3Column() As Data.DataColumn
			Get
				Return Me.dcTotCreCorrL3
			End Get
		End Property
		
		Public ReadOnly Property CredSpettL3Column() As Data.DataColumn
			Get
				Return Me.dcCredSpettL3
			End Get
		End Property
		
		Public ReadOnly Property AnnoPrecL3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoPrecL3
			End Get
		End Property
		
		Public ReadOnly Property AnnoM5Column() As Data.DataColumn
			Get
				Return Me.dcAnnoM5
			End Get
		End Property
		
		Public ReadOnly Property RataIM5Column() As Data.DataColumn
			Get
				Return Me.dcRataIM5
			End Get
		End Property
		
		Public ReadOnly Property RataIIM5Column() As Data.DataColumn
			Get
				Return Me.dcRataIIM5
			End Get
		End Property
		
		Public ReadOnly Property RataIIIM5Column() As Data.DataColumn
			Get
				Return Me.dcRataIIIM5
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIIH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIIH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIVH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIVH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataVH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataVH4
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorrH4Column() As Data.DataColumn
			Get
				Return Me.dcTotCreCorrH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataI3HColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataI3H
			End Get
		End Property
		
		Public ReadOnly Property FlagRataII3HColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataII3H
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIII3HColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataIII3H
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorr3HColumn() As Data.DataColumn
			Get
				Return Me.dcTotCreCorr3H
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF243HColumn() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF243H
			End Get
		End Property
		
		Public ReadOnly Property FlagRataITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataITecnL1
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIITecnL1
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIITecnL1
			End Get
		End Property
		
		''' <summary>
		''' NumRate3L, RataI3L to RataIII3L, Anno3L and NoTrasfF243L form one group exposed further
		''' down in the row class.
		''' </summary>
		Public ReadOnly Property NumRate3LColumn() As Data.DataColumn
			Get
				Return Me.dcNumRate3L
			End Get
		End Property
		
		Public ReadOnly Property RataI3LColumn() As Data.DataColumn
			Get
				Return Me.dcRataI3L
			End Get
		End Property
		
		Public ReadOnly Property RataII3LColumn() As Data.DataColumn
			Get
				Return Me.dcRataII3L
			End Get
		End Property
		
		Public ReadOnly Property RataIII3LColumn() As Data.DataColumn
			Get
				Return Me.dcRataIII3L
			End Get
		End Property
		
		Public ReadOnly Property Anno3LColumn() As Data.DataColumn
			Get
				Return Me.dcAnno3L
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF243LColumn() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF243L
			End Get
		End Property
		
		Public ReadOnly Property FlagRataI3LColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataI3L
			End Get
		End Property
		
		Public ReadOnly Property FlagRataII3LColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataII3L
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIII3LColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataIII3L
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorr3LColumn() As Data.DataColumn
			Get
				Return Me.dcTotCreCorr3L
			End Get
		End Property
		
		Public ReadOnly Property AnnoH3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoH3
			End Get
		End Property
		
		''' <summary>
		''' CreGenH3 through CreDicH3 are twelve separate columns with one property each.
		''' </summary>
		Public ReadOnly Property CreGenH3Column() As Data.DataColumn
			Get
				Return Me.dcCreGenH3
			End Get
		End Property
		
		Public ReadOnly Property CreFebH3Column() As Data.DataColumn
			Get
				Return Me.dcCreFebH3
			End Get
		End Property
		
		Public ReadOnly Property CreMarH3Column() As Data.DataColumn
			Get
				Return Me.dcCreMarH3
			End Get
		End Property
		
		Public ReadOnly Property CreAprH3Column() As Data.DataColumn
			Get
				Return Me.dcCreAprH3
			End Get
		End Property
		
		Public ReadOnly Property CreMagH3Column() As Data.DataColumn
			Get
				Return Me.dcCreMagH3
			End Get
		End Property
		
		Public ReadOnly Property CreGiuH3Column() As Data.DataColumn
			Get
				Return Me.dcCreGiuH3
			End Get
		End Property
		
		Public ReadOnly Property CreLugH3Column() As Data.DataColumn
			Get
				Return Me.dcCreLugH3
			End Get
		End Property
		
		Public ReadOnly Property CreAgoH3Column() As Data.DataColumn
			Get
				Return Me.dcCreAgoH3
			End Get
		End Property
		
		Public ReadOnly Property CreSetH3Column() As Data.DataColumn
			Get
				Return Me.dcCreSetH3
			End Get
		End Property
		
		Public ReadOnly Property CreOttH3Column() As Data.DataColumn
			Get
				Return Me.dcCreOttH3
			End Get
		End Property
		
		Public ReadOnly Property CreNovH3Column() As Data.DataColumn
			Get
				Return Me.dcCreNovH3
			End Get
		End Property
		
		Public ReadOnly Property CreDicH3Column() As Data.DataColumn
			Get
				Return Me.dcCreDicH3
			End Get
		End Property
		
		Public ReadOnly Property ImpDaPDSColumn() As Data.DataColumn
			Get
				Return Me.dcImpDaPDS
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24I2Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24I2
			End Get
		End Property
		
		Public ReadOnly Property AnnoP8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoP8
			End Get
		End Property
		
		''' <summary>
		''' CreP8I to CreP8III follow the same three-column I, II, III split as the CreA9 and CreA3
		''' groups.
		''' </summary>
		Public ReadOnly Property CreP8IColumn() As Data.DataColumn
			Get
				Return Me.dcCreP8I
			End Get
		End Property
		
		Public ReadOnly Property CreP8IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreP8II
			End Get
		End Property
		
		Public ReadOnly Property CreP8IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreP8III
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24I9Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24I9
			End Get
		End Property
		
		Public ReadOnly Property AnnoI9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoI9
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_11Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_11
			End Get
		End Property
		
		Public ReadOnly Property AnnoL5Column() As Data.DataColumn
			Get
				Return Me.dcAnnoL5
			End Get
		End Property
		
		Public ReadOnly Property CredCedN2Column() As Data.DataColumn
			Get
				Return Me.dcCredCedN2
			End Get
		End Property
		
		Public ReadOnly Property CredCedP3Column() As Data.DataColumn
			Get
				Return Me.dcCredCedP3
			End Get
		End Property
		
		Public ReadOnly Property AnnoP3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoP3
			End Get
		End Property
		
		Public ReadOnly Property AnnoS1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoS1
			End Get
		End Property
		
		Public ReadOnly Property AnnoL7Column() As Data.DataColumn
			Get
				Return Me.dcAnnoL7
			End Get
		End Property
		
		Public ReadOnly Property AnnoM8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoM8
			End Get
		End Property
		
		Public ReadOnly Property AnnoG8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoG8
			End Get
		End Property
		
		Public ReadOnly Property AnnoN3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoN3
			End Get
		End Property
		
		Public ReadOnly Property TrimSolRif23Column() As Data.DataColumn
			Get
				Return Me.dcTrimSolRif23
			End Get
		End Property
		
		Public ReadOnly Property AnnoRicCre23Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRicCre23
			End Get
		End Property
		
		''' <summary>
		''' CalU3 is a stored column beside U3, in the same way that CalU5 sits beside U5.
		''' </summary>
		Public ReadOnly Property CalU3Column() As Data.DataColumn
			Get
				Return Me.dcCalU3
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF2423Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF2423
			End Get
		End Property
		
		''' <summary>
		''' Sys_NumArc is the fifth and last value FindByKey passes to Rows.Find.
		''' </summary>
		Public ReadOnly Property Sys_NumArcColumn() As Data.DataColumn
			Get
				Return Me.dcSys_NumArc
			End Get
		End Property
		
		''' <summary>
		''' Sys_Identity and Sys_NumDic are plain column properties, and neither is among the values
		''' FindByKey uses.
		''' </summary>
		Public ReadOnly Property Sys_IdentityColumn() As Data.DataColumn
			Get
				Return Me.dcSys_Identity
			End Get
		End Property
		
		Public ReadOnly Property Sys_NumDicColumn() As Data.DataColumn
			Get
				Return Me.dcSys_NumDic
			End Get
		End Property
		
		''' <summary>
		''' Rows.Count includes rows marked Deleted, which stay in Rows until AcceptChanges. It can
		''' therefore exceed the number of rows a loop skipping deleted rows would see.
		''' </summary>
		Public ReadOnly Property Count() As Integer
			Get
				Return Me.Rows.Count
			End Get
		End Property
		
		''' <summary>
		''' Default property, so table(0) returns the first row. The index is a position in Rows,
		''' not a key. An index outside 0 to Count - 1 throws IndexOutOfRangeException, and the cast
		''' holds because NewRowFromBuilder makes each row a _750_097Row.
		''' </summary>
		Public Default ReadOnly Property Item(ByVal index As Integer) As _750_097Row
			Get
				Return CType(Me.Rows(index),_750_097Row)
			End Get
		End Property
		
        ''' <summary>
        ''' MyBase.Clone copies the columns and constraints into a new instance of this runtime type
        ''' without copying rows, which is what the CType relies on.
        ''' </summary>
        Public Overrides Function Clone() As Data.DataTable
            Dim cln As _750_097DataTable = CType(MyBase.Clone, _750_097DataTable)
            ' InitVars is called on the copy, not on Me, and before the copy is returned. The copy
            ' is a separate instance whose column properties read bridator own dc fields, so it is the
            ' copy that must be prepared before any caller touches it.
            cln.InitVars()
            ' The returned copy has no rows and belongs to no data set until a caller adds it to
            ' one.
            Return cln
        End Function
		
		''' <summary>
		''' NewRow goes through NewRowFromBuilder, so the result is a _750_097Row with column
		''' defaults filled in. It stays detached until Add_750_097Row puts it into Rows.
		''' </summary>
		Public Function New_750_097Row() As _750_097Row
			Return CType(Me.NewRow,_750_097Row)
		End Function
		
		''' <summary>
		''' Rows.Remove takes the row out at once and leaves no Deleted state behind, unlike calling
		''' Delete on the row. A row that is not in this table makes Remove throw.
		''' </summary>
		Public Sub Remove_750_097Row(ByVal row As _750_097Row)
			Me.Rows.Remove(row)
		End Sub
		
		''' <summary>
		''' Rows.Add throws if the row already belongs to a table, or if it breaks a constraint
		''' while EnforceConstraints is on. On success the row state becomes Added.
		''' </summary>
		Public Sub Add_750_097Row(ByVal row As _750_097Row)
			Me.Rows.Add(row)
		End Sub
		
		''' <summary>
		''' Enumerates Rows as plain objects. Each item is a _750_097Row that the caller casts, and
		''' adding or removing rows during the loop makes the enumerator throw.
		''' </summary>
		Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function
		
		''' <summary>
		''' DataTable calls this whenever it makes a row, for NewRow and for loading data. That is
		''' what lets Item, New_750_097Row and the row constructor cast to the typed classes.
		''' </summary>
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Data.DataRowBuilder) As Data.DataRow
			Return New _750_097Row(builder)
		End Function
		
		''' <summary>
		''' DataTable uses the type returned here when it builds arrays of rows for this table.
		''' </summary>
		Protected Overrides Function GetRowType() As System.Type
			Return GetType(_750_097Row)
		End Function
		
		''' <summary>
		''' Rows.Find matches the five values against the table's PrimaryKey columns in key order.
		''' The argument order must match the order in which the key columns are defined. With no
		''' primary key, Find throws MissingPrimaryKeyException. When no row matches, the result is
		''' Nothing.
		''' </summary>
		Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_097Row
			' Example: FindByKey("A", "B", "C", "D", "1") returns the row whose five key columns
			' hold those values, or Nothing if there is none.
			Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}),_750_097Row)
		End Function
	End Class
	
	<System.Diagnostics.DebuggerStepThrough()>  _
	Partial Public Class _750_097Row
		Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
		''' <summary>
		''' Rows are built only through the DataRowBuilder that NewRowFromBuilder receives. The cast
		''' of Me.Table therefore succeeds, and later accessors reach column objects through the
		''' cached field without casting Me.Table on each call.
		''' </summary>
		Friend Sub New(ByVal rb As Data.DataRowBuilder)
			MyBase.New(rb)
			' The cached table is the one that created the row, so it remains the column source
			' even for a detached row that Rows does not yet contain.
			Me.dt750_097 = CType(Me.Table,_750_097DataTable)
		End Sub
		
	End Class
	
End Class

Partial Public Class ds750_097
    Inherits DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_097Row
        Inherits DataRowBase

        ''' <summary>
        ''' Selected when the caller passes the flag, as in row.U17DiCuic8(True). It hands the flag
        ''' to GetFieldlong unchanged and returns that call's result.
        ''' </summary>
        Public Overloads ReadOnly Property U17DiCuic8(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic8Column
                ' Me(col) returns DBNull.Value for a null column, not Nothing, and throws for a
                ' row in the Deleted state. The base helper receives whatever the row holds,
                ' DBNull included.
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic8Column.ColumnName, bolNegative)
                ' Writing obj back makes every read of this property also an assignment to the
                ' column. It fails as any assignment does, for example on a column marked
                ' ReadOnly.
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indica il numero di scatti biennali convenzionali maturati ai sensi dell'art. 5 successivo al rinnovo del CCNL 2004-2005 ma anteriori al compimento del 55° anno d'età alla data della cessazione.
        '''
        '''</summary>
        Public Overloads Property U17DiCuic9() As Long
            Set(ByVal value As Long)
                ' The current value is read before SetField runs, so SetField sees the old value
                ' in obj alongside the new one in value.
                Dim col As DataColumn = dt750_097.U17DiCuic9Column
                Dim obj As Object = Me(col)
                ' The row receives only what obj holds once SetField returns. The assignment
                ' on the next line is the real write, and without it the column keeps bridator old
                ' value.
                MyBase.SetField(obj, value, dt750_097.U17DiCuic9Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic9Column
                Dim obj As Object = Me(col)
                ' Passing False returns the value with bridator stored sign. The overload below is
                ' the path that hands the flag through.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic9Column.ColumnName, False)
                ' Same write-back as in the other getters. Reading U17DiCuic9 assigns its column
                ' as well.
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' VB picks this overload whenever an argument is given. Because it is ReadOnly,
        ''' row.U17DiCuic9(True) = 5 does not compile, and writes must use the parameterless form.
        ''' </summary>
        Public Overloads ReadOnly Property U17DiCuic9(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic9Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic9Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indica il numero di scatti biennali convenzionali maturati ai sensi dell'art. 5 successivo al rinnovo del CCNL 2004-2005 ma anteriori al compimento del 55° anno d'età alla data della cessazione.
        '''
        '''</summary>
        Public Overloads Property U17DiCuic10() As Long
            Set(ByVal value As Long)
                ' Example: row.U17DiCuic10 = 3 reads the current value into obj, passes obj and 3
                ' to SetField with the column name, then stores obj. The column ends up holding
                ' whatever SetField left in obj.
                Dim col As DataColumn = dt750_097.U17DiCuic10Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.U17DiCuic10Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic10Column
                ' The getter reads through the same local obj as the setter, so both directions
                ' touch only the U17DiCuic10 column.
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic10Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' One-argument read of U17DiCuic10. The result depends only on the stored value and the
        ''' flag given.
        ''' </summary>
        Public Overloads ReadOnly Property U17DiCuic10(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic10Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic10Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indica il numero di scatti biennali convenzionali maturati ai sensi dell'art. 5 successivo al rinnovo del CCNL 2004-2005 ma anteriori al compimento del 55° anno d'età alla data della cessazione.
        '''
        '''</summary>
        Public Overloads Property U17DiCuic11() As Long
            Set(ByVal value As Long)
                ' U17DiCuic11 is the last of the eleven U17DiCuic columns and follows the same
                ' read, call, write order.
                Dim col As DataColumn = dt750_097.U17DiCuic11Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.U17DiCuic11Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic11Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic11Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Passing False here produces the same call as the parameterless getter above.
        ''' </summary>
        Public Overloads ReadOnly Property U17DiCuic11(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic11Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic11Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Tale componente ricomprende le seguenti competenze arretrate, già detassate al 10 % dalla ex Cassa Pensioni, in regime di "scaglioni" di imponibile anziché di aliquote:
        ''' - quanto corrisposto a titolo di straordinario;
        ''' - indennità di lungo viaggio;
        ''' - altre competenze soggette a tassazione separata.
        '''Per tale voce di competenza deve essere evidenziato l'importo determinato applicando la detassazione al 10 % prevista dall'art. 19, comma 16, del CCNL Stampa Quotid., a revisione della previgente disciplina contrattuale.
        '''
        '''</summary>
        Public Overloads Property S10_1_ResF24() As Long
            Set(ByVal value As Long)
                ' Long setter. When a Double is assigned under Option Strict Off, VB converts it
                ' with banker's rounding before SetField sees it: 2.5 arrives as 2 and 3.5 as 4.
                Dim col As DataColumn = dt750_097.S10_1_ResF24Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.S10_1_ResF24Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.S10_1_ResF24Column
                Dim obj As Object = Me(col)
                ' Amount returned with bridator stored sign. Use the overload below to pass the
                ' flag.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.S10_1_ResF24Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Read-only form of S10_1_ResF24 that takes the flag. It cannot be assigned to.
        ''' </summary>
        Public Overloads ReadOnly Property S10_1_ResF24(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.S10_1_ResF24Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.S10_1_ResF24Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''E' la detrazione tipica del regime del reddito di lavoro dipendente. Se lo Spettacolo ha spettato i CM Fissi e le relative detrazioni Variabili  devono essere  sommate   nella colonna 17.
        '''Se lo Spettacolo non ha spettato i CM Fissi e le relative detrazioni Variabili devono essere riportati nella col 26 comma 2 del riepilogo settimanale.
        '''
        '''</summary>
        Public Overloads Property S11DiCuiIres() As Long
            Set(ByVal value As Long)
                ' A Decimal or Double too large for Long throws OverflowException at the caller's
                ' conversion, so such values never reach SetField through this property.
                Dim col As DataColumn = dt750_097.S11DiCuiIresColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.S11DiCuiIresColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.S11DiCuiIresColumn
                Dim obj As Object = Me(col)
                ' The returned Long is whatever GetFieldlong produces from obj. This getter
                ' applies no further rounding or range check.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.S11DiCuiIresColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Flag-taking read of S11DiCuiIres, with the same write-back of obj after the call.
        ''' </summary>
        Public Overloads ReadOnly Property S11DiCuiIres(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.S11DiCuiIresColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.S11DiCuiIresColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' TrasfF24_1 is the first of the numbered transfer columns. Its setter writes only this
        ''' column.
        ''' </summary>
        Public Overloads Property TrasfF24_1() As Long
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_097.TrasfF24_1Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.TrasfF24_1Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_1Column
                Dim obj As Object = Me(col)
                ' Reads with the flag fixed at False, the same call the one-argument overload
                ' makes when given False.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_1Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' One-argument read of TrasfF24_1. The row still gets obj written back after the call.
        ''' </summary>
        Public Overloads ReadOnly Property TrasfF24_1(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_1Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_1Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads Property TrasfF24_2() As Long
            Set(ByVal value As Long)
                ' Same write pattern as TrasfF24_1, but on bridator own column. Setting one
                ' transfer column leaves the others untouched.
                Dim col As DataColumn = dt750_097.TrasfF24_2Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.TrasfF24_2Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                ' The getter mirrors the setter's steps on the TrasfF24_2 column, apart from
                ' calling GetFieldlong instead of SetField.
                Dim col As DataColumn = dt750_097.TrasfF24_2Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_2Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Flag-taking read of TrasfF24_2, read-only like the other one-argument overloads.
        ''' </summary>
        Public Overloads ReadOnly Property TrasfF24_2(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_2Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_2Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads Property TrasfF24_3() As Long
            Set(ByVal value As Long)
                ' Example: assigning 250 here passes the current TrasfF24_3 value and 250 to
                ' SetField, then stores the result in the column. TrasfF24_1 and TrasfF24_2 are
                ' not read.
                Dim col As DataColumn = dt750_097.TrasfF24_3Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.TrasfF24_3Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_3Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_3Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' One-argument read of TrasfF24_3.
        ''' </summary>
        Public Overloads ReadOnly Property TrasfF24_3(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_3Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_3Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Gestione cumuli di annualità pregresse
        '''Indicare in questa colonna il numero di giorni di contribuzione per i quali è dovuta l'aliquota maggiorata ai sensi dell'art.1, commi da 252 a 258 del D.lgs. n.247/2007 alla data di cessazione, anche nel caso in cui i relativi contributi saranno versati dal nuovo datore di lavoro Impresa editrice.
        '''
        '''</summary>
        Public Overloads Property DiCuiRegIst() As Long
            Set(ByVal value As Long)
                ' DiCuiRegIst is stored as a whole number through the Long setter, so any
                ' fractional part is rounded away at the caller's conversion.
                Dim col As DataColumn = dt750_097.DiCuiRegIstColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.DiCuiRegIstColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.DiCuiRegIstColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCuiRegIstColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Flag-taking read of DiCuiRegIst.
        ''' </summary>
        Public Overloads ReadOnly Property DiCuiRegIst(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.DiCuiRegIstColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCuiRegIstColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare il numero di giorni soggetti all'aliquota maggiorata ex lege   n. 247/2007, comma 252, lettera a) (43 anni di durata del rapporto d'impiego calcolati alla data della cessazione e maturati al  31 dicembre 2007 ai fini del beneficio).
        '''
        '''</summary>
        Public Overloads Property DiCui2007Aut() As Long
            Set(ByVal value As Long)
                ' DiCui2007Aut and DiCui2007Ist below are separate columns. Setting one leaves the
                ' other as it was.
                Dim col As DataColumn = dt750_097.DiCui2007AutColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.DiCui2007AutColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.DiCui2007AutColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCui2007AutColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' One-argument read of DiCui2007Aut.
        ''' </summary>
        Public Overloads ReadOnly Property DiCui2007Aut(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.DiCui2007AutColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCui2007AutColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare il numero di giorni soggetti all'aliquota maggiorata ex lege n. 247/2007, comma 252, lettera b) (35 anni di anzianità contributiva di cui 5 nella qualifica di redattore ordinario e almeno 4 nella qualifica di redattore capo o inviato speciale), all'01.01.2008.
        '''
        '''</summary>
        Public Overloads Property DiCui2007Ist() As Long
            Set(ByVal value As Long)
                ' Long accessor pair for DiCui2007Ist, with the same read, call, write order as
                ' the other Long columns.
                Dim col As DataColumn = dt750_097.DiCui2007IstColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.DiCui2007IstColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.DiCui2007IstColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCui2007IstColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Flag-taking read of DiCui2007Ist.
        ''' </summary>
        Public Overloads ReadOnly Property DiCui2007Ist(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.DiCui2007IstColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCui2007IstColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Contributi per le prestazioni creditizie erogate al 50%
        '''
        '''</summary>
        Public Overloads Property ContrCO2_50() As Long
            Set(ByVal value As Long)
                ' ContrCO2_50 stores the amount as given. No share or percentage is applied on the
                ' way in or out.
                Dim col As DataColumn = dt750_097.ContrCO2_50Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.ContrCO2_50Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_50Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_50Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' One-argument read of ContrCO2_50.
        ''' </summary>
        Public Overloads ReadOnly Property ContrCO2_50(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_50Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_50Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Contributi per le prestazioni creditizie erogate al 95%
        '''
        '''</summary>
        Public Overloads Property ContrCO2_95() As Long
            Set(ByVal value As Long)
                ' ContrCO2_95 has its own column, separate from ContrCO2_50 and ContrCO2_120.
                Dim col As DataColumn = dt750_097.ContrCO2_95Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.ContrCO2_95Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_95Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_95Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Flag-taking read of ContrCO2_95.
        ''' </summary>
        Public Overloads ReadOnly Property ContrCO2_95(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_95Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_95Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Contributi per le prestazioni creditizie erogate al 120%
        '''
        '''</summary>
        Public Overloads Property ContrCO2_120() As Long
            Set(ByVal value As Long)
                ' Long accessor pair for ContrCO2_120. The three ContrCO2 columns are independent
                ' of one another.
                Dim col As DataColumn = dt750_097.ContrCO2_120Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.ContrCO2_120Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_120Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_120Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' One-argument read of ContrCO2_120.
        ''' </summary>
        Public Overloads ReadOnly Property ContrCO2_120(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_120Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_120Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontare del credito di utili per trattamenti stipendiali iniziali 
        '''
        '''</summary>
        Public Overloads Property CreA9I() As Decimal
            Set(ByVal value As Decimal)
                ' Decimal keeps fractional amounts. 1234.56 reaches SetField with bridator cents,
                ' where a Long property would have turned it into 1235.
                Dim col As DataColumn = dt750_097.CreA9IColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA9IColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA9IColumn
                Dim obj As Object = Me(col)
                ' GetFieldDec is the Decimal counterpart of GetFieldlong and takes the same flag.
                ' The property itself does no rounding on the way out.
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Flag-taking read of CreA9I, returning Decimal like the parameterless getter.
        ''' </summary>
        Public Overloads ReadOnly Property CreA9I(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA9IColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontare del credito di utili per trattamenti stipendiali veterani
        '''
        '''</summary>
        Public Overloads Property CreA9II() As Decimal
            Set(ByVal value As Decimal)
                ' Same Decimal write path as CreA9I, on the CreA9II column.
                Dim col As DataColumn = dt750_097.CreA9IIColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA9IIColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA9IIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IIColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' One-argument read of CreA9II.
        ''' </summary>
        Public Overloads ReadOnly Property CreA9II(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA9IIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IIColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontare del credito di utili ex art.9, comma 4, lettera a), L. n. 46/1982
        '''
        '''</summary>
        Public Overloads Property CreA9III() As Decimal
            Set(ByVal value As Decimal)
                ' Decimal accessor pair for CreA9III, the third of the CreA9 columns.
                Dim col As DataColumn = dt750_097.CreA9IIIColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA9IIIColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA9IIIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IIIColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Flag-taking read of CreA9III.
        ''' </summary>
        Public Overloads ReadOnly Property CreA9III(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA9IIIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IIIColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontero disponibile all'inizio del periodo di imposta (colonna 10 all'inizio dell'anno) del credito di imposta ex art. 3, L. n. 291/1982
        '''
        '''</summary>
        Public Overloads Property CreA3I() As Decimal
            Set(ByVal value As Decimal)
                ' Each CreA3 column holds bridator own Decimal amount. These accessors neither
                ' carry a balance forward nor derive one column from another.
                Dim col As DataColumn = dt750_097.CreA3IColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA3IColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA3IColumn
                Dim obj As Object = Me(col)
                ' Reads with the flag fixed at False, through GetFieldDec rather than
                ' GetFieldlong.
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' One-argument read of CreA3I.
        ''' </summary>
        Public Overloads ReadOnly Property CreA3I(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA3IColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontero disponibile all'inizio del periodo di imposta (colonna 10 all'inizio dell'anno) del credito di imposta per trattamenti stipendiali iniziali 
        '''
        '''</summary>
        Public Overloads Property CreA3II() As Decimal
            Set(ByVal value As Decimal)
                ' Decimal accessor pair for CreA3II. A value such as 10.25 keeps its fractional
                ' part through this property.
                Dim col As DataColumn = dt750_097.CreA3IIColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA3IIColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA3IIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IIColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Flag-taking read of CreA3II.
        ''' </summary>
        Public Overloads ReadOnly Property CreA3II(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA3IIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IIColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontero disponibile all'inizio del periodo di imposta (colonna 10 all'inizio dell'anno) del credito di imposta ex art. 9, L. n. 46/82 per trattamenti stipendiali veterani
        '''
        '''</summary>
        Public Overloads Property CreA3III() As Decimal
            Set(ByVal value As Decimal)
                ' Decimal accessor pair for CreA3III, the third of the CreA3 columns.
                Dim col As DataColumn = dt750_097.CreA3IIIColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA3IIIColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA3IIIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IIIColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' One-argument read of CreA3III.
        ''' </summary>
        Public Overloads ReadOnly Property CreA3III(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA3IIIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IIIColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' String columns go through GetFieldString, which takes no flag, so String properties such
        ''' as this one come without a one-argument overload.
        ''' </summary>
        Public Overloads Property AnnoPersAltQua() As String
            Set(ByVal value As String)
                Dim col As DataColumn = dt750_097.AnnoPersAltQuaColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.AnnoPersAltQuaColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.AnnoPersAltQuaColumn
                Dim obj As Object = Me(col)
                ' The string returned is whatever GetFieldString makes of obj. This getter does no
                ' trimming or padding of its own.
                Dim retVal As String = MyBase.GetFieldString(obj, dt750_097.AnnoPersAltQuaColumn.ColumnName)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' AnnoSosCos follows the same String path as AnnoPersAltQua, on its own column.
        ''' </summary>
        Public Overloads Property AnnoSosCos() As String
            Set(ByVal value As String)
                Dim col As DataColumn = dt750_097.AnnoSosCosColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.AnnoSosCosColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.AnnoSosCosColumn
                Dim obj As Object = Me(col)
                Dim retVal As String = MyBase.GetFieldString(obj, dt750_097.AnnoSosCosColumn.ColumnName)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' TrasfF24_4 uses the same Long read, call, write body as TrasfF24_1 to TrasfF24_3, on its
        ''' own column.
        ''' </summary>
        Public Overloads Property TrasfF24_4() As Long
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_097.TrasfF24_4Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.TrasfF24_4Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_4Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_4Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_097
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_097Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' From here the accessors pass MyBase.Item(column) straight to the base helpers, with no
        ''' local and no explicit write-back. If the helper's first parameter is ByRef, VB copies
        ''' the argument back into Item for that column when the call returns, because Item is a
        ''' property.
        ''' </summary>
        Public Property CalCreC7III() As Short
            Get
                ' Unlike the Long amounts, this column has no overload taking the negative option,
                ' so bridator reads always use GetFieldShort's single behaviour.
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_097.CalCreC7IIIColumn), Me.dt750_097.CalCreC7IIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' A caller converting a number outside -32768 to 32767 to Short gets
                ' OverflowException before this setter runs, so such values never reach the column
                ' through this property.
                MyBase.SetField(MyBase.Item(Me.dt750_097.CalCreC7IIIColumn), Value, Me.dt750_097.CalCreC7IIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NoTrasfF24C7 is a String column, read and written without a flag.
        ''' </summary>
        Public Property NoTrasfF24C7() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.NoTrasfF24C7Column), Me.dt750_097.NoTrasfF24C7Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.NoTrasfF24C7Column), Value, Me.dt750_097.NoTrasfF24C7Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' AnnoInvA9 is stored as text. Under Option Strict Off at the call site, assigning the
        ''' number 2023 stores the string "2023".
        ''' </summary>
        Public Property AnnoInvA9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoInvA9Column), Me.dt750_097.AnnoInvA9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoInvA9Column), Value, Me.dt750_097.AnnoInvA9Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for NoTrasfF24A9, which has its own column apart from NoTrasfF24C7.
        ''' </summary>
        Public Property NoTrasfF24A9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.NoTrasfF24A9Column), Me.dt750_097.NoTrasfF24A9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.NoTrasfF24A9Column), Value, Me.dt750_097.NoTrasfF24A9Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' RettCredito is typed String here, so the value passes to SetField as text and is not
        ''' checked as a number.
        ''' </summary>
        Public Property RettCredito() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.RettCreditoColumn), Me.dt750_097.RettCreditoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.RettCreditoColumn), Value, Me.dt750_097.RettCreditoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for AnnoSosSpe.
        ''' </summary>
        Public Property AnnoSosSpe() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoSosSpeColumn), Me.dt750_097.AnnoSosSpeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoSosSpeColumn), Value, Me.dt750_097.AnnoSosSpeColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-write Long form of TrasfF24_7. Its getter passes False to GetFieldlong.
        ''' </summary>
        Public Property TrasfF24_7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TrasfF24_7Column), Me.dt750_097.TrasfF24_7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.TrasfF24_7Column), Value, Me.dt750_097.TrasfF24_7Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB overloads this property on bridator parameter list. TrasfF24_7 with no argument is the
        ''' read-write form, and TrasfF24_7(flag) is this read-only form. Passing False here gives
        ''' the same result as the parameterless getter, because that getter passes False itself.
        ''' </summary>
        Public ReadOnly Property TrasfF24_7(ByVal bolNegative As Boolean) As Long
            Get
                ' Hands the caller's flag to GetFieldlong on the same column the parameterless
                ' form reads.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TrasfF24_7Column), Me.dt750_097.TrasfF24_7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Read-write Long form of TrasfF24_8, with its own column separate from TrasfF24_7.
        ''' </summary>
        Public Property TrasfF24_8() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TrasfF24_8Column), Me.dt750_097.TrasfF24_8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.TrasfF24_8Column), Value, Me.dt750_097.TrasfF24_8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flag-taking read of TrasfF24_8.
        ''' </summary>
        Public ReadOnly Property TrasfF24_8(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TrasfF24_8Column), Me.dt750_097.TrasfF24_8Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' String accessor for AnnoInv62, separate from AnnoInv and AnnoInvA9.
        ''' </summary>
        Public Property AnnoInv62() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoInv62Column), Me.dt750_097.AnnoInv62Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoInv62Column), Value, Me.dt750_097.AnnoInv62Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for AnnoRicCreImpE9.
        ''' </summary>
        Public Property AnnoRicCreImpE9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoRicCreImpE9Column), Me.dt750_097.AnnoRicCreImpE9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoRicCreImpE9Column), Value, Me.dt750_097.AnnoRicCreImpE9Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for AnnoRifCreD8. AnnoRifCreD3 below is a different column.
        ''' </summary>
        Public Property AnnoRifCreD8() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoRifCreD8Column), Me.dt750_097.AnnoRifCreD8Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoRifCreD8Column), Value, Me.dt750_097.AnnoRifCreD8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-write Long form of CredCedIntBancD. The getter's flag is fixed at False.
        ''' </summary>
        Public Property CredCedIntBancD() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancDColumn), Me.dt750_097.CredCedIntBancDColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredCedIntBancDColumn), Value, Me.dt750_097.CredCedIntBancDColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flag-taking read of CredCedIntBancD.
        ''' </summary>
        Public ReadOnly Property CredCedIntBancD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancDColumn), Me.dt750_097.CredCedIntBancDColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Long accessor pair for U12DiCuiArt1D3, separate from U12 and U12daF24.
        ''' </summary>
        Public Property U12DiCuiArt1D3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.U12DiCuiArt1D3Column), Me.dt750_097.U12DiCuiArt1D3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.U12DiCuiArt1D3Column), Value, Me.dt750_097.U12DiCuiArt1D3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' One-argument read of U12DiCuiArt1D3.
        ''' </summary>
        Public ReadOnly Property U12DiCuiArt1D3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.U12DiCuiArt1D3Column), Me.dt750_097.U12DiCuiArt1D3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Read-write Long form of CredCedIntBancD3.
        ''' </summary>
        Public Property CredCedIntBancD3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancD3Column), Me.dt750_097.CredCedIntBancD3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredCedIntBancD3Column), Value, Me.dt750_097.CredCedIntBancD3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flag-taking read of CredCedIntBancD3.
        ''' </summary>
        Public ReadOnly Property CredCedIntBancD3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancD3Column), Me.dt750_097.CredCedIntBancD3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' String accessor for AnnoRifCreD3.
        ''' </summary>
        Public Property AnnoRifCreD3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoRifCreD3Column), Me.dt750_097.AnnoRifCreD3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoRifCreD3Column), Value, Me.dt750_097.AnnoRifCreD3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TotCreCorrDiCui is a stored Long. This property does not add up any other column.
        ''' </summary>
        Public Property TotCreCorrDiCui() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TotCreCorrDiCuiColumn), Me.dt750_097.TotCreCorrDiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.TotCreCorrDiCuiColumn), Value, Me.dt750_097.TotCreCorrDiCuiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' One-argument read of TotCreCorrDiCui.
        ''' </summary>
        Public ReadOnly Property TotCreCorrDiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TotCreCorrDiCuiColumn), Me.dt750_097.TotCreCorrDiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CredAnnCorr1 to CredAnnCorr3 each have their own read-write Long property and
        ''' flag-taking overload.
        ''' </summary>
        Public Property CredAnnCorr1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr1Column), Me.dt750_097.CredAnnCorr1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredAnnCorr1Column), Value, Me.dt750_097.CredAnnCorr1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flag-taking read of CredAnnCorr1.
        ''' </summary>
        Public ReadOnly Property CredAnnCorr1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr1Column), Me.dt750_097.CredAnnCorr1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Read-write Long form of CredAnnCorr2.
        ''' </summary>
        Public Property CredAnnCorr2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr2Column), Me.dt750_097.CredAnnCorr2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredAnnCorr2Column), Value, Me.dt750_097.CredAnnCorr2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flag-taking read of CredAnnCorr2.
        ''' </summary>
        Public ReadOnly Property CredAnnCorr2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr2Column), Me.dt750_097.CredAnnCorr2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Read-write Long form of CredAnnCorr3.
        ''' </summary>
        Public Property CredAnnCorr3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr3Column), Me.dt750_097.CredAnnCorr3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredAnnCorr3Column), Value, Me.dt750_097.CredAnnCorr3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flag-taking read of CredAnnCorr3.
        ''' </summary>
        Public ReadOnly Property CredAnnCorr3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr3Column), Me.dt750_097.CredAnnCorr3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' String accessor for AnnoErogLib.
        ''' </summary>
        Public Property AnnoErogLib() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoErogLibColumn), Me.dt750_097.AnnoErogLibColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoErogLibColumn), Value, Me.dt750_097.AnnoErogLibColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This column is exposed as String, so an empty or padded value passes through the
        ''' property unchanged. Any check on bridator format has to be done by the caller.
        ''' </summary>
        Public Property PerIniUtCred() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.PerIniUtCredColumn), Me.dt750_097.PerIniUtCredColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.PerIniUtCredColumn), Value, Me.dt750_097.PerIniUtCredColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for AnnoConcE4. Like the other Anno properties, it does no year
        ''' validation.
        ''' </summary>
        Public Property AnnoConcE4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoConcE4Column), Me.dt750_097.AnnoConcE4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoConcE4Column), Value, Me.dt750_097.AnnoConcE4Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for AnnoCredG1.
        ''' </summary>
        Public Property AnnoCredG1() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoCredG1Column), Me.dt750_097.AnnoCredG1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoCredG1Column), Value, Me.dt750_097.AnnoCredG1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PeriodoUtCreF9 is a String column, so a period value is stored as the caller formats it.
        ''' </summary>
        Public Property PeriodoUtCreF9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.PeriodoUtCreF9Column), Me.dt750_097.PeriodoUtCreF9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.PeriodoUtCreF9Column), Value, Me.dt750_097.PeriodoUtCreF9Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for AnnoSostF9.
        ''' </summary>
        Public Property AnnoSostF9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoSostF9Column), Me.dt750_097.AnnoSostF9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoSostF9Column), Value, Me.dt750_097.AnnoSostF9Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for AnnoRicCreF1.
        ''' </summary>
        Public Property AnnoRicCreF1() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoRicCreF1Column), Me.dt750_097.AnnoRicCreF1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoRicCreF1Column), Value, Me.dt750_097.AnnoRicCreF1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for AnnoSostCosti, which has its own column apart from AnnoSosCos.
        ''' </summary>
        Public Property AnnoSostCosti() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoSostCostiColumn), Me.dt750_097.AnnoSostCostiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoSostCostiColumn), Value, Me.dt750_097.AnnoSostCostiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CredCedIntBancD, CredCedIntBancD2 and CredCedIntBancD3 are separate columns with the
        ''' same read and write behaviour. Pick the property by bridator exact name, since nothing here
        ''' maps one to another.
        ''' </summary>
        Public Property CredCedIntBancD2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancD2Column), Me.dt750_097.CredCedIntBancD2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredCedIntBancD2Column), Value, Me.dt750_097.CredCedIntBancD2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flag-taking read of CredCedIntBancD2.
        ''' </summary>
        Public ReadOnly Property CredCedIntBancD2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancD2Column), Me.dt750_097.CredCedIntBancD2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' String accessor for AnnoSostSpesaB9.
        ''' </summary>
        Public Property AnnoSostSpesaB9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoSostSpesaB9Column), Me.dt750_097.AnnoSostSpesaB9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoSostSpesaB9Column), Value, Me.dt750_097.AnnoSostSpesaB9Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_097
	Inherits DataSetBase

#Region "********************************** RIGHE DATATABLE  *******************"
	Partial Public Class _750_097Row
		Inherits DataRowBase

#Region "********************************** Property  *******************"
		''' <summary>
		''' This part indexes the row with Me(column), the row's default Item property. It is the
		''' same indexer that MyBase.Item reaches above.
		''' </summary>
		Public Property FlagRataIL3() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIL3Column), dt750_097.FlagRataIL3Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				' Short setter for FlagRataIL3. Assigning 1 stores the value SetField produces
				' from 1 and the current column value.
				MyBase.SetField(Me(dt750_097.FlagRataIL3Column), Value, dt750_097.FlagRataIL3Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the second L3 instalment. It is separate from RataIIL3.
		''' </summary>
		Public Property FlagRataIIL3() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIL3Column), dt750_097.FlagRataIIL3Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIL3Column), Value, dt750_097.FlagRataIIL3Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the third L3 instalment.
		''' </summary>
		Public Property FlagRataIIIL3() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIIL3Column), dt750_097.FlagRataIIIL3Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIIL3Column), Value, dt750_097.FlagRataIIIL3Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' TotCreCorrL3 is stored, not the sum of the L3 instalments. Setting RataIL3 to RataIIIL3
		''' leaves it as it was.
		''' </summary>
		Public Property TotCreCorrL3() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorrL3Column), dt750_097.TotCreCorrL3Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.TotCreCorrL3Column), Value, dt750_097.TotCreCorrL3Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of TotCreCorrL3.
		''' </summary>
		Public ReadOnly Property TotCreCorrL3(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorrL3Column), dt750_097.TotCreCorrL3Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Read-write Long form of CredSpettL3.
		''' </summary>
		Public Property CredSpettL3() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.CredSpettL3Column), dt750_097.CredSpettL3Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.CredSpettL3Column), Value, dt750_097.CredSpettL3Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of CredSpettL3.
		''' </summary>
		Public ReadOnly Property CredSpettL3(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.CredSpettL3Column), dt750_097.CredSpettL3Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' String accessor for AnnoPrecL3.
		''' </summary>
		Public Property AnnoPrecL3() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.AnnoPrecL3Column), dt750_097.AnnoPrecL3Column.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.AnnoPrecL3Column), Value, dt750_097.AnnoPrecL3Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' String accessor for AnnoM5, the year column beside RataIM5 to RataIIIM5.
		''' </summary>
		Public Property AnnoM5() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.AnnoM5Column), dt750_097.AnnoM5Column.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.AnnoM5Column), Value, dt750_097.AnnoM5Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' RataIM5 to RataIIIM5 are three independent Long columns with one accessor pair each.
		''' </summary>
		Public Property RataIM5() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIM5Column), dt750_097.RataIM5Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataIM5Column), Value, dt750_097.RataIM5Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of RataIM5.
		''' </summary>
		Public ReadOnly Property RataIM5(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIM5Column), dt750_097.RataIM5Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Read-write Long form of RataIIM5.
		''' </summary>
		Public Property RataIIM5() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIIM5Column), dt750_097.RataIIM5Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataIIM5Column), Value, dt750_097.RataIIM5Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of RataIIM5.
		''' </summary>
		Public ReadOnly Property RataIIM5(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIIM5Column), dt750_097.RataIIM5Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Read-write Long form of RataIIIM5.
		''' </summary>
		Public Property RataIIIM5() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIIIM5Column), dt750_097.RataIIIM5Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataIIIM5Column), Value, dt750_097.RataIIIM5Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of RataIIIM5.
		''' </summary>
		Public ReadOnly Property RataIIIM5(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIIIM5Column), dt750_097.RataIIIM5Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' FlagRataIH4 to FlagRataVH4 are five Short columns, one per H4 instalment. Setting a flag
		''' leaves the matching Rata amount unchanged.
		''' </summary>
		Public Property FlagRataIH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIH4Column), dt750_097.FlagRataIH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIH4Column), Value, dt750_097.FlagRataIH4Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the second H4 instalment.
		''' </summary>
		Public Property FlagRataIIH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIH4Column), dt750_097.FlagRataIIH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIH4Column), Value, dt750_097.FlagRataIIH4Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the third H4 instalment.
		''' </summary>
		Public Property FlagRataIIIH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIIH4Column), dt750_097.FlagRataIIIH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIIH4Column), Value, dt750_097.FlagRataIIIH4Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the fourth H4 instalment.
		''' </summary>
		Public Property FlagRataIVH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIVH4Column), dt750_097.FlagRataIVH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIVH4Column), Value, dt750_097.FlagRataIVH4Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the fifth H4 instalment.
		''' </summary>
		Public Property FlagRataVH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataVH4Column), dt750_097.FlagRataVH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataVH4Column), Value, dt750_097.FlagRataVH4Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' TotCreCorrH4 is stored as given. Setting RataIH4 to RataVH4 does not change it.
		''' </summary>
		Public Property TotCreCorrH4() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorrH4Column), dt750_097.TotCreCorrH4Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.TotCreCorrH4Column), Value, dt750_097.TotCreCorrH4Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of TotCreCorrH4.
		''' </summary>
		Public ReadOnly Property TotCreCorrH4(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorrH4Column), dt750_097.TotCreCorrH4Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' FlagRataI3H to FlagRataIII3H are three Short columns for the 3H instalments.
		''' </summary>
		Public Property FlagRataI3H() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataI3HColumn), dt750_097.FlagRataI3HColumn.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataI3HColumn), Value, dt750_097.FlagRataI3HColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the second 3H instalment.
		''' </summary>
		Public Property FlagRataII3H() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataII3HColumn), dt750_097.FlagRataII3HColumn.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataII3HColumn), Value, dt750_097.FlagRataII3HColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the third 3H instalment.
		''' </summary>
		Public Property FlagRataIII3H() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIII3HColumn), dt750_097.FlagRataIII3HColumn.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIII3HColumn), Value, dt750_097.FlagRataIII3HColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' TotCreCorr3H is a stored Long, independent of the 3H instalment columns.
		''' </summary>
		Public Property TotCreCorr3H() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorr3HColumn), dt750_097.TotCreCorr3HColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.TotCreCorr3HColumn), Value, dt750_097.TotCreCorr3HColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of TotCreCorr3H.
		''' </summary>
		Public ReadOnly Property TotCreCorr3H(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorr3HColumn), dt750_097.TotCreCorr3HColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' String accessor for NoTrasfF243H.
		''' </summary>
		Public Property NoTrasfF243H() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.NoTrasfF243HColumn), dt750_097.NoTrasfF243HColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.NoTrasfF243HColumn), Value, dt750_097.NoTrasfF243HColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' FlagRataITecnL1 to FlagRataIIITecnL1 are Short flags beside RataITecnL1 to
		''' RataIIITecnL1.
		''' </summary>
		Public Property FlagRataITecnL1() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataITecnL1Column), dt750_097.FlagRataITecnL1Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataITecnL1Column), Value, dt750_097.FlagRataITecnL1Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the second TecnL1 instalment.
		''' </summary>
		Public Property FlagRataIITecnL1() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIITecnL1Column), dt750_097.FlagRataIITecnL1Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIITecnL1Column), Value, dt750_097.FlagRataIITecnL1Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Short flag for the third TecnL1 instalment.
		''' </summary>
		Public Property FlagRataIIITecnL1() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIITecnL1Column), dt750_097.FlagRataIIITecnL1Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIITecnL1Column), Value, dt750_097.FlagRataIIITecnL1Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' The instalment count is stored in bridator own column, apart from RataI3L, RataII3L and
		''' RataIII3L. Setting it does not change those amounts, and setting them does not
		''' change it.
		''' </summary>
		Public Property NumRate3L() As Short
			Get
				' Read through GetFieldShort, the same helper the FlagRata properties use.
				Return MyBase.GetFieldShort(Me(dt750_097.NumRate3LColumn), dt750_097.NumRate3LColumn.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.NumRate3LColumn), Value, dt750_097.NumRate3LColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' RataI3L to RataIII3L are three Long columns, each with a read-write property and a
		''' flag-taking overload.
		''' </summary>
		Public Property RataI3L() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataI3LColumn), dt750_097.RataI3LColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataI3LColumn), Value, dt750_097.RataI3LColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of RataI3L.
		''' </summary>
		Public ReadOnly Property RataI3L(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataI3LColumn), dt750_097.RataI3LColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Read-write Long form of RataII3L.
		''' </summary>
		Public Property RataII3L() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataII3LColumn), dt750_097.RataII3LColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataII3LColumn), Value, dt750_097.RataII3LColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of RataII3L.
		''' </summary>
		Public ReadOnly Property RataII3L(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataII3LColumn), dt750_097.RataII3LColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Read-write Long form of RataIII3L.
		''' </summary>
		Public Property RataIII3L() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIII3LColumn), dt750_097.RataIII3LColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataIII3LColumn), Value, dt750_097.RataIII3LColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Flag-taking read of RataIII3L.
		''' </summary>
		Public ReadOnly Property RataIII3L(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIII3LColumn), dt750_097.RataIII3LColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' String accessor for Anno3L, the year column of the 3L group.
		''' </summary>
		Public Property Anno3L() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.Anno3LColumn), dt750_097.Anno3LColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.Anno3LColumn), Value, dt750_097.Anno3LColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' String accessor for NoTrasfF243L, the last 3L column exposed in this class.
		''' </summary>
		Public Property NoTrasfF243L() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.NoTrasfF243LColumn), dt750_097.NoTrasfF243LColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.NoTrasfF243LColumn), Value, dt750_097.NoTrasfF243LColumn.ColumnName)
			End Set
		End Property

#End Region

	End Class

#End Region

End Class
