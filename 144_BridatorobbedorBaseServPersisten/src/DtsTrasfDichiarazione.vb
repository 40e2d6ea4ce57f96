Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Collections
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


#Region " _IMP_280 "
	''' <summary>
    '''Generated Class for DataTable _IMP_280
	''' </summary>
Partial Public class _IMP_280DataTable
		Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
 	Implements IEnumerable

#Region " Column Members "
#Region "_IMP_280.AltreSpP_Terzi"
	''' <summary>
	'''_IMP_280.AltreSpP_Terzi field
	''' </summary>
  	Public ReadOnly Property AltreSpP_TerziColumn() As DataColumn
		Get
			Return dcAltreSpP_Terzi
		End Get
	End Property
#End Region
#Region "IMP_280.AltreSpLavDip"
	''' <summary>
	'''_IMP_280.AltreSpLavDip field
	''' </summary>
  	Public ReadOnly Property AltreSpLavDipColumn() As DataColumn
		Get
			Return dcAltreSpLavDip
		End Get
	End Property
#End Region
#Region "IMP_280.SpBeni516Euro"
	''' <summary>
	'''_IMP_280.SpBeni516Euro field
	''' </summary>
  	Public ReadOnly Property SpBeni516EuroColumn() As DataColumn
		Get
			Return dcSpBeni516Euro
		End Get
	End Property
#End Region
#Region "IMP_280.AmmBeniStrum"
	''' <summary>
	'''_IMP_280.AmmBeniStrum field
	''' </summary>
  	Public ReadOnly Property AmmBeniStrumColumn() As DataColumn
		Get
			Return dcAmmBeniStrum
		End Get
	End Property
#End Region
#Region "IMP_280.AltreQuoteAmm"
	''' <summary>
	'''_IMP_280.AltreQuoteAmm field
	''' </summary>
  	Public ReadOnly Property AltreQuoteAmmColumn() As DataColumn
		Get
			Return dcAltreQuoteAmm
		End Get
	End Property
#End Region
#Region "IMP_280.Accantonamenti"
	''' <summary>
	'''_IMP_280.Accantonamenti field
	''' </summary>
  	Public ReadOnly Property AccantonamentiColumn() As DataColumn
		Get
			Return dcAccantonamenti
		End Get
	End Property
#End Region
#Region "IMP_280.AbRivisteGiornali"
	''' <summary>
	'''_IMP_280.AbRivisteGiornali field
	''' </summary>
  	Public ReadOnly Property AbRivisteGiornaliColumn() As DataColumn
		Get
			Return dcAbRivisteGiornali
		End Get
	End Property
#End Region
#Region "IMP_280.AltriOneriGest"
	''' <summary>
	'''_IMP_280.AltriOneriGest field
	''' </summary>
  	Public ReadOnly Property AltriOneriGestColumn() As DataColumn
		Get
			Return dcAltriOneriGest
		End Get
	End Property
#End Region
#Region "IMP_280.AssSoloLavoro"
	''' <summary>
	'''_IMP_280.AssSoloLavoro field
	''' </summary>
  	Public ReadOnly Property AssSoloLavoroColumn() As DataColumn
		Get
			Return dcAssSoloLavoro
		End Get
	End Property
#End Region
#Region "IMP_280.AltriCompNeg"
	''' <summary>
	'''_IMP_280.AltriCompNeg field
	''' </summary>
  	Public ReadOnly Property AltriCompNegColumn() As DataColumn
		Get
			Return dcAltriCompNeg
		End Get
	End Property
#End Region
#Region "IMP_280.AltroGestFin"
	''' <summary>
	'''_IMP_280.AltroGestFin field
	''' </summary>
  	Public ReadOnly Property AltroGestFinColumn() As DataColumn
		Get
			Return dcAltroGestFin
		End Get
	End Property
#End Region
#Region "IMP_280.AltriIntOneriFin"
	''' <summary>
	'''_IMP_280.AltriIntOneriFin field
	''' </summary>
  	Public ReadOnly Property AltriIntOneriFinColumn() As DataColumn
		Get
			Return dcAltriIntOneriFin
		End Get
	End Property
#End Region
#Region "IMP_280.BeniLocNoFin"
	''' <summary>
	'''_IMP_280.BeniLocNoFin field
	''' </summary>
  	Public ReadOnly Property BeniLocNoFinColumn() As DataColumn
		Get
			Return dcBeniLocNoFin
		End Get
	End Property
#End Region
#Region "IMP_280.BeniLocFin"
	''' <summary>
	'''_IMP_280.BeniLocFin field
	''' </summary>
  	Public ReadOnly Property BeniLocFinColumn() As DataColumn
		Get
			Return dcBeniLocFin
		End Get
	End Property
#End Region
#Region "IMP_280.AltriBeniStrum"
	''' <summary>
	'''_IMP_280.AltriBeniStrum field
	''' </summary>
  	Public ReadOnly Property AltriBeniStrumColumn() As DataColumn
		Get
			Return dcAltriBeniStrum
		End Get
	End Property
#End Region
#Region "IMP_280.ContrAmmSoci"
	''' <summary>
	'''_IMP_280.ContrAmmSoci field
	''' </summary>
  	Public ReadOnly Property ContrAmmSociColumn() As DataColumn
		Get
			Return dcContrAmmSoci
		End Get
	End Property
#End Region
#Region "IMP_280.CanoniB_Strum"
	''' <summary>
	'''_IMP_280.CanoniB_Strum field
	''' </summary>
  	Public ReadOnly Property CanoniB_StrumColumn() As DataColumn
		Get
			Return dcCanoniB_Strum
		End Get
	End Property
#End Region
#Region "IMP_280.Ricavi"
	''' <summary>
	'''_IMP_280.Ricavi field
	''' </summary>
  	Public ReadOnly Property RicaviColumn() As DataColumn
		Get
			Return dcRicavi
		End Get
	End Property
#End Region
#Region "IMP_280.AltriProv"
	''' <summary>
	'''_IMP_280.AltriProv field
	''' </summary>
  	Public ReadOnly Property AltriProvColumn() As DataColumn
		Get
			Return dcAltriProv
		End Get
	End Property
#End Region
#Region "IMP_280.AltriProvPosTot"
	''' <summary>
	'''_IMP_280.AltriProvPosTot field
	''' </summary>
  	Public ReadOnly Property AltriProvPosTotColumn() As DataColumn
		Get
			Return dcAltriProvPosTot
		End Get
	End Property
#End Region
#Region "IMP_280.EsIniOpere"
	''' <summary>
	'''_IMP_280.EsIniOpere field
	''' </summary>
  	Public ReadOnly Property EsIniOpereColumn() As DataColumn
		Get
			Return dcEsIniOpere
		End Get
	End Property
#End Region
#Region "IMP_280.RimFinOpere"
	''' <summary>
	'''_IMP_280.RimFinOpere field
	''' </summary>
  	Public ReadOnly Property RimFinOpereColumn() As DataColumn
		Get
			Return dcRimFinOpere
		End Get
	End Property
#End Region
#Region "IMP_280.EsIniMerci_Tot"
	''' <summary>
	'''_IMP_280.EsIniMerci_Tot field
	''' </summary>
  	Public ReadOnly Property EsIniMerci_TotColumn() As DataColumn
		Get
			Return dcEsIniMerci_Tot
		End Get
	End Property
#End Region
#Region "IMP_280.RimFinMerci_Tot"
	''' <summary>
	'''_IMP_280.RimFinMerci_Tot field
	''' </summary>
  	Public ReadOnly Property RimFinMerci_TotColumn() As DataColumn
		Get
			Return dcRimFinMerci_Tot
		End Get
	End Property
#End Region
#Region "IMP_280.SpeAcqServiziCalc"
	''' <summary>
	'''_IMP_280.SpeAcqServiziCalc field
	''' </summary>
  	Public ReadOnly Property SpeAcqServiziCalcColumn() As DataColumn
		Get
			Return dcSpeAcqServiziCalc
		End Get
	End Property
#End Region
#Region "IMP_280.EsIniMerci_Min"
	''' <summary>
	'''_IMP_280.EsIniMerci_Min field
	''' </summary>
  	Public ReadOnly Property EsIniMerci_MinColumn() As DataColumn
		Get
			Return dcEsIniMerci_Min
		End Get
	End Property
#End Region
#Region "IMP_280.RimFinMerci_Min"
	''' <summary>
	'''_IMP_280.RimFinMerci_Min field
	''' </summary>
  	Public ReadOnly Property RimFinMerci_MinColumn() As DataColumn
		Get
			Return dcRimFinMerci_Min
		End Get
	End Property
#End Region
#Region "IMP_280.AltriCostiServCalc"
	''' <summary>
	'''_IMP_280.AltriCostiServCalc field
	''' </summary>
  	Public ReadOnly Property AltriCostiServCalcColumn() As DataColumn
		Get
			Return dcAltriCostiServCalc
		End Get
	End Property
#End Region
#Region "IMP_280.CostoGodi"
	''' <summary>
	'''_IMP_280.CostoGodi field
	''' </summary>
  	Public ReadOnly Property CostoGodiColumn() As DataColumn
		Get
			Return dcCostoGodi
		End Get
	End Property
#End Region
#Region "IMP_280.SpeseLavDip"
	''' <summary>
	'''_IMP_280.SpeseLavDip field
	''' </summary>
  	Public ReadOnly Property SpeseLavDipColumn() As DataColumn
		Get
			Return dcSpeseLavDip
		End Get
	End Property
#End Region
#Region "IMP_280.QuoAmmSpe"
	''' <summary>
	'''_IMP_280.QuoAmmSpe field
	''' </summary>
  	Public ReadOnly Property QuoAmmSpeColumn() As DataColumn
		Get
			Return dcQuoAmmSpe
		End Get
	End Property
#End Region
#Region "IMP_280.Accantonamenti_Tot"
	''' <summary>
	'''_IMP_280.Accantonamenti_Tot field
	''' </summary>
  	Public ReadOnly Property Accantonamenti_TotColumn() As DataColumn
		Get
			Return dcAccantonamenti_Tot
		End Get
	End Property
#End Region
#Region "IMP_280.Accantonamenti_Ind"
	''' <summary>
	'''_IMP_280.Accantonamenti_Ind field
	''' </summary>
  	Public ReadOnly Property Accantonamenti_IndColumn() As DataColumn
		Get
			Return dcAccantonamenti_Ind
		End Get
	End Property
#End Region
#Region "IMP_280.OneriDiversi"
	''' <summary>
	'''_IMP_280.OneriDiversi field
	''' </summary>
  	Public ReadOnly Property OneriDiversiColumn() As DataColumn
		Get
			Return dcOneriDiversi
		End Get
	End Property
#End Region
#Region "IMP_280.GestioneFinCalc"
	''' <summary>
	'''_IMP_280.GestioneFinCalc field
	''' </summary>
  	Public ReadOnly Property GestioneFinCalcColumn() As DataColumn
		Get
			Return dcGestioneFinCalc
		End Get
	End Property
#End Region
#Region "IMP_280.InteressiFinCalc"
	''' <summary>
	'''_IMP_280.InteressiFinCalc field
	''' </summary>
  	Public ReadOnly Property InteressiFinCalcColumn() As DataColumn
		Get
			Return dcInteressiFinCalc
		End Get
	End Property
#End Region
#Region "IMP_280.ValBeniStr"
	''' <summary>
	'''_IMP_280.ValBeniStr field
	''' </summary>
  	Public ReadOnly Property ValBeniStrColumn() As DataColumn
		Get
			Return dcValBeniStr
		End Get
	End Property
#End Region
#Region "IMP_280.Quadratura"
	''' <summary>
	'''_IMP_280.Quadratura field
	''' </summary>
  	Public ReadOnly Property QuadraturaColumn() As DataColumn
		Get
			Return dcQuadratura
		End Get
	End Property
#End Region
#Region "IMP_280.Reddito"
	''' <summary>
	'''_IMP_280.Reddito field
	''' </summary>
  	Public ReadOnly Property RedditoColumn() As DataColumn
		Get
			Return dcReddito
		End Get
	End Property
#End Region
#Region "IMP_280.TerFabbImpo"
	''' <summary>
	'''_IMP_280.TerFabbImpo field
	''' </summary>
  	Public ReadOnly Property TerFabbImpoColumn() As DataColumn
		Get
			Return dcTerFabbImpo
		End Get
	End Property
#End Region
#Region "IMP_280.TerFabbImpo_Flag"
	''' <summary>
	'''_IMP_280.TerFabbImpo_Flag field
	''' </summary>
  	Public ReadOnly Property TerFabbImpo_FlagColumn() As DataColumn
		Get
			Return dcTerFabbImpo_Flag
		End Get
	End Property
#End Region
#Region "IMP_280.PerdCreditiDed"
	''' <summary>
	'''_IMP_280.PerdCreditiDed field
	''' </summary>
  	Public ReadOnly Property PerdCreditiDedColumn() As DataColumn
		Get
			Return dcPerdCreditiDed
		End Get
	End Property
#End Region
#Region "IMP_280.PerdCredDed_Flag"
	''' <summary>
	'''_IMP_280.PerdCredDed_Flag field
	''' </summary>
  	Public ReadOnly Property PerdCredDed_FlagColumn() As DataColumn
		Get
			Return dcPerdCredDed_Flag
		End Get
	End Property
#End Region
#Region "IMP_280.AltriCompPosDaRed"
	''' <summary>
	'''_IMP_280.AltriCompPosDaRed field
	''' </summary>
  	Public ReadOnly Property AltriCompPosDaRedColumn() As DataColumn
		Get
			Return dcAltriCompPosDaRed
		End Get
	End Property
#End Region
#Region "IMP_280.AltriCompNegDaRed"
	''' <summary>
	'''_IMP_280.AltriCompNegDaRed field
	''' </summary>
  	Public ReadOnly Property AltriCompNegDaRedColumn() As DataColumn
		Get
			Return dcAltriCompNegDaRed
		End Get
	End Property
#End Region
#Region "IMP_280.ErogLibDaContab"
	''' <summary>
	'''_IMP_280.ErogLibDaContab field
	''' </summary>
  	Public ReadOnly Property ErogLibDaContabColumn() As DataColumn
		Get
			Return dcErogLibDaContab
		End Get
	End Property
#End Region
#Region "IMP_280.ErogLibInded"
	''' <summary>
	'''_IMP_280.ErogLibInded field
	''' </summary>
  	Public ReadOnly Property ErogLibIndedColumn() As DataColumn
		Get
			Return dcErogLibInded
		End Get
	End Property
#End Region
#Region "IMP_280.ErogLibDed"
	''' <summary>
	'''_IMP_280.ErogLibDed field
	''' </summary>
  	Public ReadOnly Property ErogLibDedColumn() As DataColumn
		Get
			Return dcErogLibDed
		End Get
	End Property
#End Region
#Region "IMP_280.IntPass_Ind_Flag"
	''' <summary>
	'''_IMP_280.IntPass_Ind_Flag field
	''' </summary>
  	Public ReadOnly Property IntPass_Ind_FlagColumn() As DataColumn
		Get
			Return dcIntPass_Ind_Flag
		End Get
	End Property
#End Region
#Region "IMP_280.EsIniBeniDistrutti"
	''' <summary>
	'''_IMP_280.EsIniBeniDistrutti field
	''' </summary>
  	Public ReadOnly Property EsIniBeniDistruttiColumn() As DataColumn
		Get
			Return dcEsIniBeniDistrutti
		End Get
	End Property
#End Region
#Region "IMP_280.BeniDistrAggio"
	''' <summary>
	'''_IMP_280.BeniDistrAggio field
	''' </summary>
  	Public ReadOnly Property BeniDistrAggioColumn() As DataColumn
		Get
			Return dcBeniDistrAggio
		End Get
	End Property
#End Region
#Region "IMP_280.Maggiorazioni"
	''' <summary>
	'''_IMP_280.Maggiorazioni field
	''' </summary>
  	Public ReadOnly Property MaggiorazioniColumn() As DataColumn
		Get
			Return dcMaggiorazioni
		End Get
	End Property
#End Region
#Region "IMP_280.Trasferimenti"
	''' <summary>
	'''_IMP_280.Trasferimenti field
	''' </summary>
  	Public ReadOnly Property TrasferimentiColumn() As DataColumn
		Get
			Return dcTrasferimenti
		End Get
	End Property
#End Region
#Region "IMP_280.MinusvalenzeF23"
	''' <summary>
	'''_IMP_280.MinusvalenzeF23 field
	''' </summary>
  	Public ReadOnly Property MinusvalenzeF23Column() As DataColumn
		Get
			Return dcMinusvalenzeF23
		End Get
	End Property
#End Region
#Region "IMP_280.AccTFRFondi"
	''' <summary>
	'''_IMP_280.AccTFRFondi field
	''' </summary>
  	Public ReadOnly Property AccTFRFondiColumn() As DataColumn
		Get
			Return dcAccTFRFondi
		End Get
	End Property
#End Region
#Region "IMP_280.EsenteIva"
	''' <summary>
	'''_IMP_280.EsenteIva field
	''' </summary>
  	Public ReadOnly Property EsenteIvaColumn() As DataColumn
		Get
			Return dcEsenteIva
		End Get
	End Property
#End Region
#Region "IMP_280.VolAff"
	''' <summary>
	'''_IMP_280.VolAff field
	''' </summary>
  	Public ReadOnly Property VolAffColumn() As DataColumn
		Get
			Return dcVolAff
		End Get
	End Property
#End Region
#Region "IMP_280.AltreOp"
	''' <summary>
	'''_IMP_280.AltreOp field
	''' </summary>
  	Public ReadOnly Property AltreOpColumn() As DataColumn
		Get
			Return dcAltreOp
		End Get
	End Property
#End Region
#Region "IMP_280.Iva"
	''' <summary>
	'''_IMP_280.Iva field
	''' </summary>
  	Public ReadOnly Property IvaColumn() As DataColumn
		Get
			Return dcIva
		End Get
	End Property
#End Region
#Region "IMP_280.IvaDiCuiAnniPrec"
	''' <summary>
	'''_IMP_280.IvaDiCuiAnniPrec field
	''' </summary>
  	Public ReadOnly Property IvaDiCuiAnniPrecColumn() As DataColumn
		Get
			Return dcIvaDiCuiAnniPrec
		End Get
	End Property
#End Region
#Region "IMP_280.IvaDiCuiAnnoCorr"
	''' <summary>
	'''_IMP_280.IvaDiCuiAnnoCorr field
	''' </summary>
  	Public ReadOnly Property IvaDiCuiAnnoCorrColumn() As DataColumn
		Get
			Return dcIvaDiCuiAnnoCorr
		End Get
	End Property
#End Region
#Region "IMP_280.IvaIntrattenimento"
	''' <summary>
	'''_IMP_280.IvaIntrattenimento field
	''' </summary>
  	Public ReadOnly Property IvaIntrattenimentoColumn() As DataColumn
		Get
			Return dcIvaIntrattenimento
		End Get
	End Property
#End Region
#Region "IMP_280.AltraIva"
	''' <summary>
	'''_IMP_280.AltraIva field
	''' </summary>
  	Public ReadOnly Property AltraIvaColumn() As DataColumn
		Get
			Return dcAltraIva
		End Get
	End Property
#End Region
#Region "IMP_280.F32_StudiB"
	''' <summary>
	'''_IMP_280.F32_StudiB field
	''' </summary>
  	Public ReadOnly Property F32_StudiBColumn() As DataColumn
		Get
			Return dcF32_StudiB
		End Get
	End Property
#End Region
#Region "IMP_280.F35_StudiC"
	''' <summary>
	'''_IMP_280.F35_StudiC field
	''' </summary>
  	Public ReadOnly Property F35_StudiCColumn() As DataColumn
		Get
			Return dcF35_StudiC
		End Get
	End Property
#End Region
#Region "IMP_280.SplitPayment"
	''' <summary>
	'''_IMP_280.SplitPayment field
	''' </summary>
  	Public ReadOnly Property SplitPaymentColumn() As DataColumn
		Get
			Return dcSplitPayment
		End Get
	End Property
#End Region
#Region "IMP_280.IntCanoniImm_Tot"
	''' <summary>
	'''_IMP_280.IntCanoniImm_Tot field
	''' </summary>
  	Public ReadOnly Property IntCanoniImm_TotColumn() As DataColumn
		Get
			Return dcIntCanoniImm_Tot
		End Get
	End Property
#End Region
#Region "IMP_280.IntCanoniMat_Tot"
	''' <summary>
	'''_IMP_280.IntCanoniMat_Tot field
	''' </summary>
  	Public ReadOnly Property IntCanoniMat_TotColumn() As DataColumn
		Get
			Return dcIntCanoniMat_Tot
		End Get
	End Property
#End Region
#Region "IMP_280.IntCanoniImm_Ded"
	''' <summary>
	'''_IMP_280.IntCanoniImm_Ded field
	''' </summary>
  	Public ReadOnly Property IntCanoniImm_DedColumn() As DataColumn
		Get
			Return dcIntCanoniImm_Ded
		End Get
	End Property
#End Region
#Region "IMP_280.IntCanoniMat_Ded"
	''' <summary>
	'''_IMP_280.IntCanoniMat_Ded field
	''' </summary>
  	Public ReadOnly Property IntCanoniMat_DedColumn() As DataColumn
		Get
			Return dcIntCanoniMat_Ded
		End Get
	End Property
#End Region
#Region "IMP_280.TotCompPosNeg"
	''' <summary>
	'''_IMP_280.TotCompPosNeg field
	''' </summary>
  	Public ReadOnly Property TotCompPosNegColumn() As DataColumn
		Get
			Return dcTotCompPosNeg
		End Get
	End Property
#End Region
#Region "IMP_280.Sys_NumArc"
	''' <summary>
	'''_IMP_280.Sys_NumArc field
	''' </summary>
  	Public ReadOnly Property Sys_NumArcColumn() As DataColumn
		Get
			' Sys_NumArc is the fourth value FindByKey passes to Rows.Find.
			Return dcSys_NumArc
		End Get
	End Property
#End Region
#Region "IMP_280.Sys_Identity"
	''' <summary>
	'''_IMP_280.Sys_Identity field
	''' </summary>
  	Public ReadOnly Property Sys_IdentityColumn() As DataColumn
		Get
			' Sys_Identity is the last FindByKey value and is passed as an Integer.
			Return dcSys_Identity
		End Get
	End Property
#End Region
#Region "IMP_280.Sys_NumDic"
	''' <summary>
	'''_IMP_280.Sys_NumDic field
	''' </summary>
  	Public ReadOnly Property Sys_NumDicColumn() As DataColumn
		Get
			Return dcSys_NumDic
		End Get
	End Property
#End Region
#End Region

#Region " Count Property "
	''''<summary>
	''''Number of Rows
	''''</summary>
	Public ReadOnly Property Count() As Integer
		Get
			' Rows.Count includes rows marked Deleted until AcceptChanges removes them, so Count
			' can exceed the number of rows whose fields can still be read.
			Return Rows.Count
		End Get
	End Property
#End Region

#Region " Indexer "
	''''<summary>
	''''Indexer to allow access to Rows
	''''</summary>
	Default Public ReadOnly Property Item(ByVal index As Integer) As _IMP_280Row
		Get
			' Rows(index) throws IndexOutOfRangeException outside 0 to Count - 1. The cast holds
			' because every row of this table is built as an _IMP_280Row by NewRowFromBuilder.
			Return CType(Rows(index), _IMP_280Row)
		End Get
	End Property
#End Region

#Region " Clone Method "
	''''<summary>
	''''Clone Method  DataTable override
	''''</summary>
Public Overrides Function Clone() as DataTable
	Dim cloneTable as _IMP_280DataTable
	' DataTable.Clone copies the schema, not the rows, into a new instance of this same type,
	' which is why the cast to _IMP_280DataTable succeeds. The clone starts empty.
	cloneTable = Ctype(MyBase.Clone()  ,_IMP_280DataTable)
	' The column properties read fields of the table instance they are called on. InitVars is run
	' on the copy before it is returned so those fields are prepared on the clone as well, not
	' only on the source table.
	cloneTable.InitVars()
	Return cloneTable
End Function

#End Region

#Region " NewRow Method "
	''''<summary>
	''''Add a new _IMP_280Row to the DataTable.
	''''</summary>
	''''<returns>A new _IMP_280Row row.</returns>
	Public Function New_IMP_280Row() As _IMP_280Row
		' NewRow builds the row through NewRowFromBuilder, so the cast always holds. The row is
		' detached: it is not in Rows, and FindByKey cannot see it until it is passed to
		' Add_IMP_280Row.
		Return CType(NewRow(), _IMP_280Row)
	End Function
#End Region

#Region " Remove Method "
	''''<summary>
	''''Removes the specified _IMP_280Row from the _IMP_280DataTable.
	''''</summary>
	''''<param name="row">The _IMP_280Row row to remove.</param>
	Public Sub Remove_IMP_280Row(ByVal row As _IMP_280Row)
		' Rows.Remove takes the row out of the table at once instead of marking it Deleted, so an
		' adapter update will not see it as a deletion. Use the row's Delete to keep that change
		' tracked.
		Rows.Remove(row)
	End Sub
#End Region

#Region " Add Method "
	''''<summary>
	''''Adds the specified _IMP_280Row to the _IMP_280DataTable.
	''''</summary>
	''''<param name="row">The _IMP_280Row row to add.</param>
	Public Sub Add_IMP_280Row(ByVal row as _IMP_280Row)
		' Rows.Add throws if the row already belongs to a table. When a primary key is set, it
		' raises ConstraintException if the row's key values duplicate a row already present.
		Rows.Add(row)
	End Sub
#End Region

#Region " IEnumerable Interface Implementation "
	''''<summary>
	''''Returns an enumerator that iterates through the collection.
	''''</summary>
	''''<returns>An enumerator that iterates through the collection.</returns>
	Public Function GetEnumerator() As IEnumerator _
	 	Implements IEnumerable.GetEnumerator
		' The enumerator yields the rows as Object, in Rows order, and each can be cast to
		' _IMP_280Row. Adding or removing rows while enumerating makes the enumerator throw
		' InvalidOperationException.
		Return Rows.GetEnumerator()
	End Function
#End Region

#Region " NewRowFromBuilder Method "
	''''<summary>
	''''Creates a row using specified DataRowBuilder.
	''''</summary>
	''''<returns>A new DataRow _IMP_280Row.</returns>
	Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
		' This override makes every row of the table an _IMP_280Row, whether it comes from NewRow
		' or from loading. The casts in the indexer, New_IMP_280Row, FindByKey and the row
		' constructor all depend on it.
		Return New _IMP_280Row(builder)
	End Function
#End Region

#Region " GetRowType Method "
	''''<summary>
	''''Gets the _IMP_280Row type.
	''''</summary>
	''''<returns>The Type._IMP_280Row type.</returns>
	Protected Overrides Function GetRowType() as Type
		' This must name the same type that NewRowFromBuilder builds. DataTable uses it when it
		' creates typed row arrays, such as the result of Select.
		Return GetType(_IMP_280Row)
	End Function
#End Region

#Region " FindByKey Method "
	''''<summary>
	''''Finds a _IMP_280Row by bridator key.
	''''</summary>
	''''<returns>The _IMP_280Row this key.</returns>
	Public Function FindByKey( _
			ByVal ChiavePadreDic As String, _
			ByVal ChiavePadreCustom As String, _
			ByVal ChiaveCustom As String, _
			ByVal Sys_NumArc As String, _
			ByVal Sys_Identity As Integer) As _IMP_280Row
		' Rows.Find matches these values against the table's primary key columns in that key's own
		' order. This method assumes the order ChiavePadreDic, ChiavePadreCustom, ChiaveCustom,
		' Sys_NumArc, Sys_Identity, so the key must have exactly these five columns in that order.
		' With no primary key, Find throws MissingPrimaryKeyException, and with a different number
		' of key columns it throws ArgumentException. When no row matches, Find returns Nothing
		' and the cast passes Nothing through, so callers must test the result. For example,
		' FindByKey("D1", "P1", "C1", "A1", 7) returns a row only if all five stored values equal
		' those.
		Return CType(Rows.Find(New Object() { _
			ChiavePadreDic, _
			ChiavePadreCustom, _
			ChiaveCustom, _
			Sys_NumArc, _
			Sys_Identity}), _IMP_280Row)
	End Function

#End Region
End class
#End Region

#Region " _IMP_280 "

''''<summary>
''''Represents strongly named DataRow class.
''''</summary>
<System.Diagnostics.DebuggerStepThrough()> _
Partial Public class _IMP_280Row
	Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

	''''<summary>
	''''Constructor
	''''</summary>
	Friend Sub New(ByVal rb As DataRowBuilder)
	' MyBase.New must run first, because Me.Table is only available after the base constructor has
	' attached the row to bridator builder's table.
	MyBase.New(rb)
	' This is set once, when the row is built, and never changed, so it keeps pointing at the
	' table that created the row. The cast succeeds because builders reach this constructor only
	' through this table type's NewRowFromBuilder.
	Me.dtIMP_280 = CType(Me.Table,_IMP_280DataTable)
	End Sub

#Region " Field FLAG (String), Nullable "
	''''<summary>
	''''_IMP_280.FLAG Field
	''''</summary>
	Public Property FLAG() As String
		Get
			' Me(column) reads the current version of the value. On a row marked Deleted it throws
			' DeletedRowInaccessibleException before GetFieldString is reached. The column name is
			' passed alongside the value.
			Return GetFieldString(Me(dtIMP_280.FLAGColumn), dtIMP_280.FLAGColumn.ColumnName)
		End Get
		Set(ByVal Value As String)
			SetField(Me(dtIMP_280.FLAGColumn), Value, dtIMP_280.FLAGColumn.ColumnName)
		End Set
	End Property

#End Region

#Region " Field DatVar (String), Nullable "
	''''<summary>
	''''IMP_280.DatVar Field
	''''</summary>
	Public Property DatVar() As String
		Get
			Return GetFieldString(Me(dtIMP_280.DatVarColumn), dtIMP_280.DatVarColumn.ColumnName)
		End Get
		Set(ByVal Value As String)
			SetField(Me(dtIMP_280.DatVarColumn), Value, dtIMP_280.DatVarColumn.ColumnName)
		End Set
	End Property

#End Region

#Region " Field OraVar (String), Nullable "
	''''<summary>
	''''IMP_280.OraVar Field
	''''</summary>
	Public Property OraVar() As String
		Get
			Return GetFieldString(Me(dtIMP_280.OraVarColumn), dtIMP_280.OraVarColumn.ColumnName)
		End Get
		Set(ByVal Value As String)
			SetField(Me(dtIMP_280.OraVarColumn), Value, dtIMP_280.OraVarColumn.ColumnName)
		End Set
	End Property

#End Region

#Region " Field FlagEdit (String), Nullable "
	''''<summary>
	''''IMP_280.FlagEdit Field
	''''</summary>
	Public Property FlagEdit() As String
		Get
			Return GetFieldString(Me(dtIMP_280.FlagEditColumn), dtIMP_280.FlagEditColumn.ColumnName)
		End Get
		Set(ByVal Value As String)
			SetField(Me(dtIMP_280.FlagEditColumn), Value, dtIMP_280.FlagEditColumn.ColumnName)
		End Set
	End Property

#End Region

#Region " Field ChiavePadreDic (String), Nullable "
	''''<summary>
	''''IMP_280.ChiavePadreDic Field
	''''</summary>
	Public Property ChiavePadreDic() As String
		Get
			' ChiavePadreDic is the first of the values FindByKey searches on. Changing it on a
			' row already in the table changes which key finds that row, and when a primary key is
			' set, a change that duplicates another row's key throws ConstraintException.
			Return GetFieldString(Me(dtIMP_280.ChiavePadreDicColumn), dtIMP_280.ChiavePadreDicColumn.ColumnName)
		End Get
		Set(ByVal Value As String)
			SetField(Me(dtIMP_280.ChiavePadreDicColumn), Value, dtIMP_280.ChiavePadreDicColumn.ColumnName)
		End Set
	End Property

#End Region

#Region " Field ChiavePadreCustom (String), Nullable "
	''''<summary>
	''''IMP_280.ChiavePadreCustom Field
	''''</summary>
	Public Property ChiavePadreCustom() As String
		Get
			' ChiavePadreCustom is the second FindByKey value; the same key rules as
			' ChiavePadreDic apply when it is changed.
			Return GetFieldString(Me(dtIMP_280.ChiavePadreCustomColumn), dtIMP_280.ChiavePadreCustomColumn.ColumnName)
		End Get
		Set(ByVal Value As String)
			SetField(Me(dtIMP_280.ChiavePadreCustomColumn), Value, dtIMP_280.ChiavePadreCustomColumn.ColumnName)
		End Set
	End Property

#End Region

#Region " Field ChiaveCustom (String), Nullable "
	''''<summary>
	''''IMP_280.ChiaveCustom Field
	''''</summary>
	Public Property ChiaveCustom() As String
		Get
			' ChiaveCustom is the third FindByKey value; the same key rules as ChiavePadreDic
			' apply when it is changed.
			Return GetFieldString(Me(dtIMP_280.ChiaveCustomColumn), dtIMP_280.ChiaveCustomColumn.ColumnName)
		End Get
		Set(ByVal Value As String)
			SetField(Me(dtIMP_280.ChiaveCustomColumn), Value, dtIMP_280.ChiaveCustomColumn.ColumnName)
		End Set
	End Property

#End Region

#Region " Field ForzaDati (String), Nullable "
	''''<summary>
	''''IMP_280.ForzaDati Field
	''''</summary>
	Public Property ForzaDati() As String
		Get
			Return GetFieldString(Me(dtIMP_280.ForzaDatiColumn), dtIMP_280.ForzaDatiColumn.ColumnName)
		End Get
		Set(ByVal Value As String)
			SetField(Me(dtIMP_280.ForzaDatiColumn), Value, dtIMP_280.ForzaDatiColumn.ColumnName)
		End Set
	End Property

#End Region

#Region " Field Plusv_Rateizz (Long), Nullable "
	''''<summary>
	''''IMP_280.Plusv_Rateizz Field
	''''</summary>
	Public Property Plusv_Rateizz() As long
		Get
			' The plain getter always passes False for the sign option, so Plusv_Rateizz and
			' Plusv_Rateizz(False) return the same number. Only the parameterized read can pass
			' True.
			Return GetFieldlong(Me(dtIMP_280.Plusv_RateizzColumn), dtIMP_280.Plusv_RateizzColumn.ColumnName, false)
		End Get
		Set(ByVal Value As long)
			' Writes take no sign option; the Long is handed to SetField with whatever sign the
			' caller gives it.
			SetField(Me(dtIMP_280.Plusv_RateizzColumn), Value, dtIMP_280.Plusv_RateizzColumn.ColumnName)
		End Set
	End Property

	''''<summary>
	''''IMP_280.Plusv_Rateizz Field bolNegative
	''''</summary>
	Public ReadOnly Property Plusv_Rateizz(ByVal bolNegative As Boolean) As long
		Get
			' This overload is read-only, so the sign option applies only to reads. Writes go
			' through the setter of the plain property of the same name.
			Return GetFieldlong(Me(dtIMP_280.Plusv_RateizzColumn), dtIMP_280.Plusv_RateizzColumn.ColumnName, bolNegative)
		End Get
	End Property

#End Region

#Region " Field Plusv_NoRateizz (Long), Nullable "
	''''<summary>
	''''IMP_280.Plusv_NoRateizz Field
	''''</summary>
	Public Property Plusv_NoRateizz() As long
		Get
			' As with Plusv_Rateizz, the plain read equals Plusv_NoRateizz(False).
			Return GetFieldlong(Me(dtIMP_280.Plusv_NoRateizzColumn), dtIMP_280.Plusv_NoRateizzColumn.ColumnName, false)
		End Get
		Set(ByVal Value As long)
			SetField(Me(dtIMP_280.Plusv_NoRateizzColumn), Value, dtIMP_280.Plusv_NoRateizzColumn.ColumnName)
		End Set
	End Property

	''''<summary>
	''''IMP_280.Plusv_NoRateizz Field bolNegative
	''''</summary>
	Public ReadOnly Property Plusv_NoRateizz(ByVal bolNegative As Boolean) As long
		Get
			Return GetFieldlong(Me(dtIMP_280.Plusv_NoRateizzColumn), dtIMP_280.Plusv_NoRateizzColumn.ColumnName, bolNegative)
		End Get
	End Property

#End Region

#Region " Field Comp95c5_Es (Long), Nullable "
	''''<summary>
	''''IMP_280.Comp95c5_Es Field
	''''</summary>
	Public Property Comp95c5_Es() As long
		Get
			' As with Plusv_Rateizz, the plain read equals Comp95c5_Es(False).
			Return GetFieldlong(Me(dtIMP_280.Comp95c5_EsColumn), dtIMP_280.Comp95c5_EsColumn.ColumnName, false)
		End Get
		Set(ByVal Value As long)
			SetField(Me(dtIMP_280.Comp95c5_EsColumn), Value, dtIMP_280.Comp95c5_EsColumn.ColumnName)
		End Set
	End Property

	''''<summary>
	''''IMP_280.Comp95c5_Es Field bolNegative
	''''</summary>
	Public ReadOnly Property Comp95c5_Es(ByVal bolNegative As Boolean) As long
		Get
			Return GetFieldlong(Me(dtIMP_280.Comp95c5_EsColumn), dtIMP_280.Comp95c5_EsColumn.ColumnName, bolNegative)
		End Get
	End Property

#End Region

#Region " Field Comp95c5NoSoc_Es (Long), Nullable "
	''''<summary>
	''''IMP_280.Comp95c5NoSoc_Es Field
	''''</summary>
	Public Property Comp95c5NoSoc_Es() As long
		Get
			' As with Plusv_Rateizz, the plain read equals Comp95c5NoSoc_Es(False).
			Return GetFieldlong(Me(dtIMP_280.Comp95c5NoSoc_EsColumn), dtIMP_280.Comp95c5NoSoc_EsColumn.ColumnName, false)
		End Get
		Set(ByVal Value As long)
			SetField(Me(dtIMP_280.Comp95c5NoSoc_EsColumn), Value, dtIMP_280.Comp95c5NoSoc_EsColumn.ColumnName)
		End Set
	End Property

	''''<summary>
	''''IMP_280.Comp95c5NoSoc_Es Field bolNegative
	''''</summary>
	Public ReadOnly Property Comp95c5NoSoc_Es(ByVal bolNegative As Boolean) As long
		Get
			Return GetFieldlong(Me(dtIMP_280.Comp95c5NoSoc_EsColumn), dtIMP_280.Comp95c5NoSoc_EsColumn.ColumnName, bolNegative)
		End Get
	End Property

#End Region

#Region " Field SpeseMan (Long), Nullable "
	''''<summary>
	''''IMP_280.SpeseMan Field
	''''</summary>
	Public Property SpeseMan() As long
		Get
			' As with Plusv_Rateizz, the plain read equals SpeseMan(False).
			Return GetFieldlong(Me(dtIMP_280.SpeseManColumn), dtIMP_280.SpeseManColumn.ColumnName, false)
		End Get
		Set(ByVal Value As long)
			SetField(Me(dtIMP_280.SpeseManColumn), Value, dtIMP_280.SpeseManColumn.ColumnName)
		End Set
	End Property

	''''<summary>
	''''IMP_280.SpeseMan Field bolNegative
	''''</summary>
	Public ReadOnly Property SpeseMan(ByVal bolNegative As Boolean) As long
		Get
			Return GetFieldlong(Me(dtIMP_280.SpeseManColumn), dtIMP_280.SpeseManColumn.ColumnName, bolNegative)
		End Get
	End Property

#End Region

#Region " Field SpeseMan_Es (Long), Nullable "
	''''<summary>
	''''IMP_280.SpeseMan_Es Field
	''''</summary>
	Public Property SpeseMan_Es() As long
		Get
			' As with Plusv_Rateizz, the plain read equals SpeseMan_Es(False).
			Return GetFieldlong(Me(dtIMP_280.SpeseMan_EsColumn), dtIMP_280.SpeseMan_EsColumn.ColumnName, false)
		End Get
		Set(ByVal Value As long)
			SetField(Me(dtIMP_280.SpeseMan_EsColumn), Value, dtIMP_280.SpeseMan_EsColumn.ColumnName)
		End Set
	End Property

	''''<summary>
	''''IMP_280.SpeseMan_Es Field bolNegative
	''''</summary>
	Public ReadOnly Property SpeseMan_Es(ByVal bolNegative As Boolean) As long
		Get
			Return GetFieldlong(Me(dtIMP_280.SpeseMan_EsColumn), dtIMP_280.SpeseMan_EsColumn.ColumnName, bolNegative)
		End Get
	End Property

#End Region

#Region " Field Comp95c5Prof_Es (Long), Nullable "
	''''<summary>
	''''IMP_280.Comp95c5Prof_Es Field
	''''</summary>
	Public Property Comp95c5Prof_Es() As long
		Get
			' As with Plusv_Rateizz, the plain read equals Comp95c5Prof_Es(False).
			Return GetFieldlong(Me(dtIMP_280.Comp95c5Prof_EsColumn), dtIMP_280.Comp95c5Prof_EsColumn.ColumnName, false)
		End Get
		Set(ByVal Value As long)
			SetField(Me(dtIMP_280.Comp95c5Prof_EsColumn), Value, dtIMP_280.Comp95c5Prof_EsColumn.ColumnName)
		End Set
	End Property

	''''<summary>
	''''IMP_280.Comp95c5Prof_Es Field bolNegative
	''''</summary>
	Public ReadOnly Property Comp95c5Prof_Es(ByVal bolNegative As Boolean) As long
		Get
			Return GetFieldlong(Me(dtIMP_280.Comp95c5Prof_EsColumn), dtIMP_280.Comp95c5Prof_EsColumn.ColumnName, bolNegative)
		End Get
	End Property

#End Region

#Region " Field Comp95c5NoSocCo_Es (Long), Nullable "
	''''<summary>
	''''IMP_280.Comp95c5NoSocCo_Es Field
	''''</summary>
	Public Property Comp95c5NoSocCo_Es() As long
		Get
			' As with Plusv_Rateizz, the plain read equals Comp95c5NoSocCo_Es(False).
			Return GetFieldlong(Me(dtIMP_280.Comp95c5NoSocCo_EsColumn), dtIMP_280.Comp95c5NoSocCo_EsColumn.ColumnName, false)
		End Get
		Set(ByVal Value As long)
			SetField(Me(dtIMP_280.Comp95c5NoSocCo_EsColumn), Value, dtIMP_280.Comp95c5NoSocCo_EsColumn.ColumnName)
		End Set
	End Property

	''''<summary>
	''''IMP_280.Comp95c5NoSocCo_Es Field bolNegative
	''''</summary>
	Public ReadOnly Property Comp95c5NoSocCo_Es(ByVal bolNegative As Boolean) As long
		Get
			Return GetFieldlong(Me(dtIMP_280.Comp95c5NoSocCo_EsColumn), dtIMP_280.Comp95c5NoSocCo_EsColumn.ColumnName, bolNegative)
		End Get
	End Property

#End Region

#Region " Field SpeTrasf (Long), Nullable "
	''''<summary>
	''''IMP_280.SpeTrasf Field
	''''</summary>
	Public Property SpeTrasf() As long
		Get
			' Unlike the other Long fields here, SpeTrasf has no bolNegative overload, so every
			' read of it passes False.
			Return GetFieldlong(Me(dtIMP_280.SpeTrasfColumn), dtIMP_280.SpeTrasfColumn.ColumnName, false)
		End Get
		Set(ByVal Value As long)
			SetField(Me(dtIMP_280.SpeTrasfColumn), Value, dtIMP_280.SpeTrasfColumn.ColumnName)
		End Set
	End Property

#End Region

End class
#End Region

End Class
