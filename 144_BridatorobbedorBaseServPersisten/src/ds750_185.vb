Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Imports Bridator.obbedor.Base.Serv_Persistenza.ds750_185._750_185DataTable

<System.Serializable(), DebuggerStepThrough()>
Partial Public Class ds750_185
	Inherits DataSetBase

	''' <summary>
	''' Set by InitClass for a new instance and by InitVars after deserialization or Clone.
	''' </summary>
	Private dt750_185 As _750_185DataTable

	Public Sub New()
		MyBase.New()
		InitClass()
	End Sub

	''' <summary>
	''' Rebuilds the DataSet from the schema string stored under "XmlSchema". When that entry is
	''' absent, a fresh DataSet with an empty table is built instead.
	''' </summary>
	Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)

		Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))

		If Not (strSchema Is Nothing) Then

			Dim ds As DataSet = New DataSet()

			ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

			' The typed table must be added before Merge. Merge then finds a table named "750_185"
			' already present and fills that typed instance instead of adding a plain DataTable.
			If Not (ds.Tables("750_185") Is Nothing) Then Me.Tables.Add(New _750_185DataTable(ds.Tables("750_185")))

			' The name and constraint setting come from the stored schema rather than the defaults
			' in InitClass.
			DataSetName = ds.DataSetName
			EnforceConstraints = ds.EnforceConstraints
			Me.Merge(ds, False, MissingSchemaAction.Add)
			' The typed table was added after the constructor started, so the field and the
			' table's own column references must be rebound here. Without this, the _750_185
			' property would return Nothing.
			InitVars()

		Else

			' No schema was stored, so the default table and settings are used.
			InitClass()

		End If

		' Runs in both branches, after the tables are in place.
		MyBase.GetSerializationData(info, context)

	End Sub

	Friend Sub InitVars()
		dt750_185 = CType(Tables("750_185"), _750_185DataTable)
		' The stored schema may have no "750_185" table. The field then stays Nothing, and so does
		' the _750_185 property.
		If Not (dt750_185 Is Nothing) Then dt750_185.InitVars()
	End Sub

	Private Sub InitClass()

		DataSetName = "ds750_185"
		' Only a freshly built instance forces constraints on. A deserialized one keeps whatever
		' the stored schema says.
		EnforceConstraints = True

		dt750_185 = New _750_185DataTable()
		Tables.Add(dt750_185)


	End Sub

	''' <summary>
	''' Returning False keeps the Tables collection from being persisted as a property value.
	''' </summary>
	Protected Overrides Function ShouldSerializeTables() As Boolean
		Return False
	End Function

	''' <summary>
	''' Same as for Tables: the Relations collection is not persisted as a property value.
	''' </summary>
	Protected Overrides Function ShouldSerializeRelations() As Boolean
		Return False
	End Function

	''' <summary>
	''' Matches the exact runtime type only, so a derived table type is not found. Returns Nothing
	''' when no table matches. If the matching table does not derive from DataTableBase, CType
	''' throws InvalidCastException.
	''' </summary>
	Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

		Dim tb As DataTable

		For Each tb In Tables
			If tb.GetType.Equals(objtype) Then Return CType(tb, DataTableBase)
		Next

		Return Nothing

	End Function

	''' <summary>
	''' Returns the field, not a lookup in Tables. It is only current after InitClass or InitVars
	''' has run.
	''' </summary>
	Public ReadOnly Property _750_185() As _750_185DataTable
		Get
			Return dt750_185
		End Get
	End Property

	Public Overrides Function Clone() As DataSet

		' The base Clone replaces the tables of the new instance, so the clone's field would still
		' point at a table it no longer holds until InitVars rebinds it.
		Dim cln As ds750_185 = CType(MyBase.Clone(), ds750_185)
		cln.InitVars()
		Return cln

	End Function

	<DebuggerStepThrough()>
	Partial Public Class _750_185DataTable
		Inherits DataTableBase
		Implements System.Collections.IEnumerable

		Private dcFLAG As DataColumn
		Private dcChiavePadre As DataColumn
		Private dcChiaveCustom As DataColumn
		Private dcChiaveMov As DataColumn
		Private dcCodFis As DataColumn
		Private dcCognNom As DataColumn
		Private dcQualifica As DataColumn
		Private dcDatNas As DataColumn
		Private dcSesso As DataColumn
		Private dcComNas As DataColumn
		Private dcProNas As DataColumn
		Private dcIndRes As DataColumn
		Private dcCapRes As DataColumn
		Private dcComRes As DataColumn
		Private dcProRes As DataColumn
		Private dcPart As DataColumn
		''' <summary>
		''' Slots _001 to _019 each repeat the same four credit fields. NaturaCessione_001 to _019
		''' follow the same numbering, so adding a slot means adding a field in each group.
		''' </summary>
		Private dcCodCred_001 As DataColumn
		Private dcAnnoRif_001 As DataColumn
		Private dcImpDistr_001 As DataColumn
		Private dcQuota_001 As DataColumn
		Private dcCodCred_002 As DataColumn
		Private dcAnnoRif_002 As DataColumn
		Private dcImpDistr_002 As DataColumn
		Private dcQuota_002 As DataColumn
		Private dcCodCred_003 As DataColumn
		Private dcAnnoRif_003 As DataColumn
		Private dcImpDistr_003 As DataColumn
		Private dcQuota_003 As DataColumn
		Private dcCodCred_004 As DataColumn
		Private dcAnnoRif_004 As DataColumn
		Private dcImpDistr_004 As DataColumn
		Private dcQuota_004 As DataColumn
		Private dcCodCred_005 As DataColumn
		Private dcAnnoRif_005 As DataColumn
		Private dcImpDistr_005 As DataColumn
		Private dcQuota_005 As DataColumn
		Private dcCodCred_006 As DataColumn
		Private dcAnnoRif_006 As DataColumn
		Private dcImpDistr_006 As DataColumn
		Private dcQuota_006 As DataColumn
		Private dcCodCred_007 As DataColumn
		Private dcAnnoRif_007 As DataColumn
		Private dcImpDistr_007 As DataColumn
		Private dcQuota_007 As DataColumn
		Private dcCodCred_008 As DataColumn
		Private dcAnnoRif_008 As DataColumn
		Private dcImpDistr_008 As DataColumn
		Private dcQuota_008 As DataColumn
		Private dcCodCred_009 As DataColumn
		Private dcAnnoRif_009 As DataColumn
		Private dcImpDistr_009 As DataColumn
		Private dcQuota_009 As DataColumn
		Private dcCodCred_010 As DataColumn
		Private dcAnnoRif_010 As DataColumn
		Private dcImpDistr_010 As DataColumn
		Private dcQuota_010 As DataColumn
		Private dcCodCred_011 As DataColumn
		Private dcAnnoRif_011 As DataColumn
		Private dcImpDistr_011 As DataColumn
		Private dcQuota_011 As DataColumn
		Private dcCodCred_012 As DataColumn
		Private dcAnnoRif_012 As DataColumn
		Private dcImpDistr_012 As DataColumn
		Private dcQuota_012 As DataColumn
		Private dcCodCred_013 As DataColumn
		Private dcAnnoRif_013 As DataColumn
		Private dcImpDistr_013 As DataColumn
		Private dcQuota_013 As DataColumn
		Private dcCodCred_014 As DataColumn
		Private dcAnnoRif_014 As DataColumn
		Private dcImpDistr_014 As DataColumn
		Private dcQuota_014 As DataColumn
		Private dcCodCred_015 As DataColumn
		Private dcAnnoRif_015 As DataColumn
		Private dcImpDistr_015 As DataColumn
		Private dcQuota_015 As DataColumn
		Private dcCodCred_016 As DataColumn
		Private dcAnnoRif_016 As DataColumn
		Private dcImpDistr_016 As DataColumn
		Private dcQuota_016 As DataColumn
		Private dcCodCred_017 As DataColumn
		Private dcAnnoRif_017 As DataColumn
		Private dcImpDistr_017 As DataColumn
		Private dcQuota_017 As DataColumn
		Private dcCodCred_018 As DataColumn
		Private dcAnnoRif_018 As DataColumn
		Private dcImpDistr_018 As DataColumn
		Private dcQuota_018 As DataColumn
		Private dcCodCred_019 As DataColumn
		Private dcAnnoRif_019 As DataColumn
		Private dcImpDistr_019 As DataColumn
		Private dcQuota_019 As DataColumn
		Private dcImpN16Somme As DataColumn
		Private dcImpN16Contr As DataColumn
		Private dcImpN16Inden As DataColumn
		Private dcImpN16Enasarco As DataColumn
		Private dcImpN19c2 As DataColumn
		Private dcImpN16c1 As DataColumn
		Private dcImpN17MutuiAgr As DataColumn
		Private dcImpN17MutuiImm As DataColumn
		Private dcImpN17MutuiMan As DataColumn
		Private dcImpN17ErogCalamStr As DataColumn
		Private dcImpN17Spese As DataColumn
		Private dcImpN17ErogStudio As DataColumn
		Private dcImpN17ErogSpett As DataColumn
		Private dcImpN17ErogMusic As DataColumn
		Private dcImpN17ErogSocc As DataColumn
		Private dcImpN17ErogVenezia As DataColumn
		Private dcImpN17AltriOneri As DataColumn
		Private dcImpN17c10 As DataColumn
		Private dcImpN17c11Tipo1 As DataColumn
		Private dcImpN17c11Tipo2 As DataColumn
		Private dcImpN17c11Tipo3 As DataColumn
		Private dcImpN17c12Tipo1 As DataColumn
		Private dcImpN17c12Tipo2 As DataColumn
		Private dcImpN17c12Tipo3 As DataColumn
		Private dcImpN17c13Tipo1 As DataColumn
		Private dcImpN17c13Tipo2 As DataColumn
		Private dcImpN17c13Tipo3 As DataColumn
		Private dcImpN17c14Tipo1 As DataColumn
		Private dcImpN17c14Tipo2 As DataColumn
		Private dcImpN17c14Tipo3 As DataColumn
		Private dcImpN17c16Tipo1 As DataColumn
		Private dcImpN17c16Tipo2 As DataColumn
		Private dcImpN17c16Tipo3 As DataColumn
		Private dcImpN17c17Tipo1 As DataColumn
		Private dcImpN17c17Tipo2 As DataColumn
		Private dcImpN17c17Tipo3 As DataColumn
		Private dcImpN17c24Tipo1 As DataColumn
		Private dcImpN17c24Tipo2 As DataColumn
		Private dcImpN17c24Tipo3 As DataColumn
		Private dcImpN20c2 As DataColumn
		Private dcImpN17c2 As DataColumn
		Private dcImpN17c3 As DataColumn
		Private dcImpN17c25 As DataColumn
		Private dcImpN17c26 As DataColumn
		Private dcImpN17c22 As DataColumn
		Private dcImpN17c23 As DataColumn
		Private dcImpN17c4 As DataColumn
		Private dcImpN17c5 As DataColumn
		Private dcImpN17c6 As DataColumn
		Private dcImpN17c7 As DataColumn
		Private dcImpN17c8 As DataColumn
		Private dcImpN17Verde As DataColumn
		Private dcImpN17VerdeCond As DataColumn
		Private dcImpN17c15Tipo1 As DataColumn
		Private dcImpN17c15Tipo2 As DataColumn
		Private dcImpN17c15Tipo3 As DataColumn
		Private dcImpN17c18Tipo1 As DataColumn
		Private dcImpN17c18Tipo2 As DataColumn
		Private dcImpN17c18Tipo3 As DataColumn
		Private dcImpN17c19Tipo1 As DataColumn
		Private dcImpN17c19Tipo2 As DataColumn
		Private dcImpN17c19Tipo3 As DataColumn
		Private dcImpN17c29 As DataColumn
		Private dcImpN17c30 As DataColumn
		Private dcImpN17c31 As DataColumn
		Private dcImpN17c32 As DataColumn
		Private dcImpN17c33 As DataColumn
		Private dcImpN17c34 As DataColumn
		Private dcImpN17c35 As DataColumn
		Private dcImpN17c36 As DataColumn
		Private dcImpN17c20 As DataColumn
		Private dcImpN17c21 As DataColumn
		Private dcImpN17ErogONLUS As DataColumn
		Private dcImpN17ErogOV As DataColumn
		Private dcImpN17ErogCalam As DataColumn
		Private dcImpN17c28 As DataColumn
		''' <summary>
		''' Each Quota column pairs with the Imp column of the same suffix declared above.
		''' </summary>
		Private dcQuotaN16Somme As DataColumn
		Private dcQuotaN16Contr As DataColumn
		Private dcQuotaN16Inden As DataColumn
		Private dcQuotaN16Enasarco As DataColumn
		Private dcQuotaN19c2 As DataColumn
		Private dcQuotaN16c1 As DataColumn
		Private dcQuotaN17MutuiAgr As DataColumn
		Private dcQuotaN17MutuiImm As DataColumn
		Private dcQuotaN17MutuiMan As DataColumn
		Private dcQuotaN17ErogCalamStr As DataColumn
		Private dcQuotaN17Spese As DataColumn
		Private dcQuotaN17ErogStudio As DataColumn
		Private dcQuotaN17ErogSpett As DataColumn
		Private dcQuotaN17ErogMusic As DataColumn
		Private dcQuotaN17ErogSocc As DataColumn
		Private dcQuotaN17ErogVenezia As DataColumn
		Private dcQuotaN17AltriOneri As DataColumn
		Private dcQuotaN17c10 As DataColumn
		Private dcQuotaN17c11Tipo1 As DataColumn
		Private dcQuotaN17c11Tipo2 As DataColumn
		Private dcQuotaN17c11Tipo3 As DataColumn
		Private dcQuotaN17c12Tipo1 As DataColumn
		Private dcQuotaN17c12Tipo2 As DataColumn
		Private dcQuotaN17c12Tipo3 As DataColumn
		Private dcQuotaN17c13Tipo1 As DataColumn
		Private dcQuotaN17c13Tipo2 As DataColumn
		Private dcQuotaN17c13Tipo3 As DataColumn
		Private dcQuotaN17c14Tipo1 As DataColumn
		Private dcQuotaN17c14Tipo2 As DataColumn
		Private dcQuotaN17c14Tipo3 As DataColumn
		Private dcQuotaN17c16Tipo1 As DataColumn
		Private dcQuotaN17c16Tipo2 As DataColumn
		Private dcQuotaN17c16Tipo3 As DataColumn
		Private dcQuotaN17c17Tipo1 As DataColumn
		Private dcQuotaN17c17Tipo2 As DataColumn
		Private dcQuotaN17c17Tipo3 As DataColumn
		Private dcQuotaN17c24Tipo1 As DataColumn
		Private dcQuotaN17c24Tipo2 As DataColumn
		Private dcQuotaN17c24Tipo3 As DataColumn
		Private dcQuotaN20c2 As DataColumn
		Private dcQuotaN17c2 As DataColumn
		Private dcQuotaN17c3 As DataColumn
		Private dcQuotaN17c25 As DataColumn
		Private dcQuotaN17c26 As DataColumn
		Private dcQuotaN17c22 As DataColumn
		Private dcQuotaN17c23 As DataColumn
		Private dcQuotaN17c4 As DataColumn
		Private dcQuotaN17c5 As DataColumn
		Private dcQuotaN17c6 As DataColumn
		Private dcQuotaN17c7 As DataColumn
		Private dcQuotaN17c8 As DataColumn
		Private dcQuotaN17Verde As DataColumn
		Private dcQuotaN17VerdeCond As DataColumn
		Private dcQuotaN17c15Tipo1 As DataColumn
		Private dcQuotaN17c15Tipo2 As DataColumn
		Private dcQuotaN17c15Tipo3 As DataColumn
		Private dcQuotaN17c18Tipo1 As DataColumn
		Private dcQuotaN17c18Tipo2 As DataColumn
		Private dcQuotaN17c18Tipo3 As DataColumn
		Private dcQuotaN17c19Tipo1 As DataColumn
		Private dcQuotaN17c19Tipo2 As DataColumn
		Private dcQuotaN17c19Tipo3 As DataColumn
		Private dcQuotaN17c29 As DataColumn
		Private dcQuotaN17c30 As DataColumn
		Private dcQuotaN17c31 As DataColumn
		Private dcQuotaN17c32 As DataColumn
		Private dcQuotaN17c33 As DataColumn
		Private dcQuotaN17c34 As DataColumn
		Private dcQuotaN17c35 As DataColumn
		Private dcQuotaN17c36 As DataColumn
		Private dcQuotaN17c20 As DataColumn
		Private dcQuotaN17c21 As DataColumn
		Private dcQuotaN17ErogONLUS As DataColumn
		Private dcQuotaN17ErogOV As DataColumn
		Private dcQuotaN17ErogCalam As DataColumn
		Private dcQuotaN17c28 As DataColumn
		Private dcTelefono As DataColumn
		Private dcImpN17MutuiAgrNew As DataColumn
		Private dcQuotaN17MutuiAgrNew As DataColumn
		Private dcImpN17c38 As DataColumn
		Private dcQuotaN17c38 As DataColumn
		Private dcImpN17c37 As DataColumn
		Private dcQuotaN17c37 As DataColumn
		Private dcNaturaCessione_001 As DataColumn
		Private dcNaturaCessione_002 As DataColumn
		Private dcNaturaCessione_003 As DataColumn
		Private dcNaturaCessione_004 As DataColumn
		Private dcNaturaCessione_005 As DataColumn
		Private dcNaturaCessione_006 As DataColumn
		Private dcNaturaCessione_007 As DataColumn
		Private dcNaturaCessione_008 As DataColumn
		Private dcNaturaCessione_009 As DataColumn
		Private dcNaturaCessione_010 As DataColumn
		Private dcNaturaCessione_011 As DataColumn
		Private dcNaturaCessione_012 As DataColumn
		Private dcNaturaCessione_013 As DataColumn
		Private dcNaturaCessione_014 As DataColumn
		Private dcNaturaCessione_015 As DataColumn
		Private dcNaturaCessione_016 As DataColumn
		Private dcNaturaCessione_017 As DataColumn
		Private dcNaturaCessione_018 As DataColumn
		Private dcNaturaCessione_019 As DataColumn
		Private dcImpN17c40 As DataColumn
		Private dcQuotaN17c40 As DataColumn
		Private dcImpN17c41 As DataColumn
		Private dcQuotaN17c41 As DataColumn
		Private dcImpN17c42 As DataColumn
		Private dcQuotaN17c42 As DataColumn
		Private dcSys_Identity As DataColumn
		Private dcSys_ProcessId As DataColumn
		Private dcSys_UserNumber As DataColumn

		Friend Sub New()

			' This name must stay equal to the "750_185" key used by the serialization constructor
			' and InitVars. Otherwise the table is not found after deserialization.
			MyBase.New("750_185")
			InitClass()

			' The year appears both in the database name and in YearForDbUnico. The second
			' constructor sets the same five values, so change them in both places together.
			NomeDatabase = "BNSTUDIO-2024"
			YearForDbUnico = "2024"
			Schema = ""
			OrdineAggiornamento = 0
			ProgramNs = "obbedor"

		End Sub

		''' <summary>
		''' Takes only the name of the given table and does not call InitClass. Bridator columns arrive
		''' later, through the Merge in the DataSet's serialization constructor.
		''' </summary>
		Friend Sub New(ByVal table As DataTable)

			MyBase.New(table.TableName)

			' Must match the values set in the parameterless constructor.
			NomeDatabase = "BNSTUDIO-2024"
			YearForDbUnico = "2024"
			Schema = ""
			OrdineAggiornamento = 0
			ProgramNs = "obbedor"

		End Sub

	End Class

End Class
