Partial Public Class dsTraIMP_Dichiarazione
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

	Partial Public Class _IMP_280Row
		Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


		'****************************************************************************************************
		'* IMP_280
		'****************************************************************************************************

		Public Overloads ReadOnly Property AltroGestFin( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				' The caller's bolNegative is handed to GetFieldlong unchanged; this accessor does
				' no sign handling of bridator own.
				Return GetFieldlong(Me(dtIMP_280.AltroGestFinColumn), dtIMP_280.AltroGestFinColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Each amount comes as a pair: this read-write Long property and a read-only overload that
		''' takes bolNegative. The plain getter is the overload called with False, so the two return
		''' the same result whenever the flag is False.
		''' </summary>
		Public Overloads Property AltriIntOneriFin As Long
			Get
				' The cell and the name passed with it both come from the same column object. When
				' adding an amount, copy the pattern with one column throughout; mixing columns
				' would read one cell and pass another column's name.
				Return GetFieldlong(Me(dtIMP_280.AltriIntOneriFinColumn), dtIMP_280.AltriIntOneriFinColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				' The current cell content is read first so that SetField receives the existing
				' value together with the new Long and the column name.
				Dim objValue As Object = Me(dtIMP_280.AltriIntOneriFinColumn)
				' The cell is written back from objValue, not from value, once SetField returns,
				' so the stored content is whatever objValue holds at that point. Keep these three
				' steps in this order in every setter below; assigning value straight to the cell
				' would skip SetField.
				SetField(objValue, value, dtIMP_280.AltriIntOneriFinColumn.ColumnName)
				Me(dtIMP_280.AltriIntOneriFinColumn) = objValue
			End Set
		End Property

		''' <summary>
		''' Taking the flag makes this a parameterised property, so it can only be read. Writes go
		''' through the parameterless property of the same name.
		''' </summary>
		Public Overloads ReadOnly Property AltriIntOneriFin( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.AltriIntOneriFinColumn), dtIMP_280.AltriIntOneriFinColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property BeniLocNoFin As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.BeniLocNoFinColumn), dtIMP_280.BeniLocNoFinColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.BeniLocNoFinColumn)
				SetField(objValue, value, dtIMP_280.BeniLocNoFinColumn.ColumnName)
				Me(dtIMP_280.BeniLocNoFinColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property BeniLocNoFin( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.BeniLocNoFinColumn), dtIMP_280.BeniLocNoFinColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property BeniLocFin As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.BeniLocFinColumn), dtIMP_280.BeniLocFinColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.BeniLocFinColumn)
				SetField(objValue, value, dtIMP_280.BeniLocFinColumn.ColumnName)
				Me(dtIMP_280.BeniLocFinColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property BeniLocFin( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.BeniLocFinColumn), dtIMP_280.BeniLocFinColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property AltriBeniStrum As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.AltriBeniStrumColumn), dtIMP_280.AltriBeniStrumColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.AltriBeniStrumColumn)
				SetField(objValue, value, dtIMP_280.AltriBeniStrumColumn.ColumnName)
				Me(dtIMP_280.AltriBeniStrumColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property AltriBeniStrum( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.AltriBeniStrumColumn), dtIMP_280.AltriBeniStrumColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property ContrAmmSoci As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.ContrAmmSociColumn), dtIMP_280.ContrAmmSociColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.ContrAmmSociColumn)
				SetField(objValue, value, dtIMP_280.ContrAmmSociColumn.ColumnName)
				Me(dtIMP_280.ContrAmmSociColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property ContrAmmSoci( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.ContrAmmSociColumn), dtIMP_280.ContrAmmSociColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property CanoniB_Strum As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.CanoniB_StrumColumn), dtIMP_280.CanoniB_StrumColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.CanoniB_StrumColumn)
				SetField(objValue, value, dtIMP_280.CanoniB_StrumColumn.ColumnName)
				Me(dtIMP_280.CanoniB_StrumColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property CanoniB_Strum( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.CanoniB_StrumColumn), dtIMP_280.CanoniB_StrumColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Same read/write pattern as the other amounts. The sign-flag overload below is read-only.
		''' </summary>
		Public Overloads Property Ricavi As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.RicaviColumn), dtIMP_280.RicaviColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.RicaviColumn)
				SetField(objValue, value, dtIMP_280.RicaviColumn.ColumnName)
				Me(dtIMP_280.RicaviColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property Ricavi( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.RicaviColumn), dtIMP_280.RicaviColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property AltriProv As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.AltriProvColumn), dtIMP_280.AltriProvColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.AltriProvColumn)
				SetField(objValue, value, dtIMP_280.AltriProvColumn.ColumnName)
				Me(dtIMP_280.AltriProvColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property AltriProv( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.AltriProvColumn), dtIMP_280.AltriProvColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' AltriProvPosTot is bridator own column, not computed from AltriProv. Both must be written
		''' explicitly if both are to hold values.
		''' </summary>
		Public Overloads Property AltriProvPosTot As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.AltriProvPosTotColumn), dtIMP_280.AltriProvPosTotColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.AltriProvPosTotColumn)
				SetField(objValue, value, dtIMP_280.AltriProvPosTotColumn.ColumnName)
				Me(dtIMP_280.AltriProvPosTotColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property AltriProvPosTot( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.AltriProvPosTotColumn), dtIMP_280.AltriProvPosTotColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Opening and closing amounts (EsIni and RimFin) are independent cells. No difference or
		''' total of them is derived in this class.
		''' </summary>
		Public Overloads Property EsIniOpere As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.EsIniOpereColumn), dtIMP_280.EsIniOpereColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.EsIniOpereColumn)
				SetField(objValue, value, dtIMP_280.EsIniOpereColumn.ColumnName)
				Me(dtIMP_280.EsIniOpereColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property EsIniOpere( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.EsIniOpereColumn), dtIMP_280.EsIniOpereColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property RimFinOpere As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.RimFinOpereColumn), dtIMP_280.RimFinOpereColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.RimFinOpereColumn)
				SetField(objValue, value, dtIMP_280.RimFinOpereColumn.ColumnName)
				Me(dtIMP_280.RimFinOpereColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property RimFinOpere( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.RimFinOpereColumn), dtIMP_280.RimFinOpereColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' The _Tot and _Min amounts are separate columns. Setting one here leaves the other
		''' untouched, so any relation between them has to be kept by the caller.
		''' </summary>
		Public Overloads Property EsIniMerci_Tot As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.EsIniMerci_TotColumn), dtIMP_280.EsIniMerci_TotColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.EsIniMerci_TotColumn)
				SetField(objValue, value, dtIMP_280.EsIniMerci_TotColumn.ColumnName)
				Me(dtIMP_280.EsIniMerci_TotColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property EsIniMerci_Tot( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.EsIniMerci_TotColumn), dtIMP_280.EsIniMerci_TotColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property RimFinMerci_Tot As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.RimFinMerci_TotColumn), dtIMP_280.RimFinMerci_TotColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.RimFinMerci_TotColumn)
				SetField(objValue, value, dtIMP_280.RimFinMerci_TotColumn.ColumnName)
				Me(dtIMP_280.RimFinMerci_TotColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property RimFinMerci_Tot( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.RimFinMerci_TotColumn), dtIMP_280.RimFinMerci_TotColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Despite the Calc suffix, this is a plain stored column. Nothing is calculated on read;
		''' the value is whatever was last written through the setter.
		''' </summary>
		Public Overloads Property SpeAcqServiziCalc As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.SpeAcqServiziCalcColumn), dtIMP_280.SpeAcqServiziCalcColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.SpeAcqServiziCalcColumn)
				SetField(objValue, value, dtIMP_280.SpeAcqServiziCalcColumn.ColumnName)
				Me(dtIMP_280.SpeAcqServiziCalcColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property SpeAcqServiziCalc( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.SpeAcqServiziCalcColumn), dtIMP_280.SpeAcqServiziCalcColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Stored independently of EsIniMerci_Tot; nothing in this class copies or checks one
		''' against the other.
		''' </summary>
		Public Overloads Property EsIniMerci_Min As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.EsIniMerci_MinColumn), dtIMP_280.EsIniMerci_MinColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.EsIniMerci_MinColumn)
				SetField(objValue, value, dtIMP_280.EsIniMerci_MinColumn.ColumnName)
				Me(dtIMP_280.EsIniMerci_MinColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property EsIniMerci_Min( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.EsIniMerci_MinColumn), dtIMP_280.EsIniMerci_MinColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property RimFinMerci_Min As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.RimFinMerci_MinColumn), dtIMP_280.RimFinMerci_MinColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.RimFinMerci_MinColumn)
				SetField(objValue, value, dtIMP_280.RimFinMerci_MinColumn.ColumnName)
				Me(dtIMP_280.RimFinMerci_MinColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property RimFinMerci_Min( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.RimFinMerci_MinColumn), dtIMP_280.RimFinMerci_MinColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Also a stored column; the Calc suffix implies no computation in this accessor.
		''' </summary>
		Public Overloads Property AltriCostiServCalc As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.AltriCostiServCalcColumn), dtIMP_280.AltriCostiServCalcColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.AltriCostiServCalcColumn)
				SetField(objValue, value, dtIMP_280.AltriCostiServCalcColumn.ColumnName)
				Me(dtIMP_280.AltriCostiServCalcColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property AltriCostiServCalc( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.AltriCostiServCalcColumn), dtIMP_280.AltriCostiServCalcColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property CostoGodi As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.CostoGodiColumn), dtIMP_280.CostoGodiColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.CostoGodiColumn)
				SetField(objValue, value, dtIMP_280.CostoGodiColumn.ColumnName)
				Me(dtIMP_280.CostoGodiColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property CostoGodi( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.CostoGodiColumn), dtIMP_280.CostoGodiColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property SpeseLavDip As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.SpeseLavDipColumn), dtIMP_280.SpeseLavDipColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.SpeseLavDipColumn)
				SetField(objValue, value, dtIMP_280.SpeseLavDipColumn.ColumnName)
				Me(dtIMP_280.SpeseLavDipColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property SpeseLavDip( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.SpeseLavDipColumn), dtIMP_280.SpeseLavDipColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Overloads Property QuoAmmSpe As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.QuoAmmSpeColumn), dtIMP_280.QuoAmmSpeColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.QuoAmmSpeColumn)
				SetField(objValue, value, dtIMP_280.QuoAmmSpeColumn.ColumnName)
				Me(dtIMP_280.QuoAmmSpeColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property QuoAmmSpe( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.QuoAmmSpeColumn), dtIMP_280.QuoAmmSpeColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' The total is stored rather than summed here, so it does not follow changes to any other
		''' amount in the row.
		''' </summary>
		Public Overloads Property Accantonamenti_Tot As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.Accantonamenti_TotColumn), dtIMP_280.Accantonamenti_TotColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				Dim objValue As Object = Me(dtIMP_280.Accantonamenti_TotColumn)
				SetField(objValue, value, dtIMP_280.Accantonamenti_TotColumn.ColumnName)
				Me(dtIMP_280.Accantonamenti_TotColumn) = objValue
			End Set
		End Property

		Public Overloads ReadOnly Property Accantonamenti_Tot( _
			ByVal bolNegative As Boolean _
		) As Long
			Get
				Return GetFieldlong(Me(dtIMP_280.Accantonamenti_TotColumn), dtIMP_280.Accantonamenti_TotColumn.ColumnName, bolNegative)
			End Get
		End Property

	End Class


End Class
