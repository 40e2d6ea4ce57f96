Imports System

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_015
	Inherits DataSetBase

#Region "Row"

	Partial Public Class _750_015Row
		Inherits DataRowBase

		Public Property AltreOp() As Long
			Get
				Return GetFieldlong(Me(dt750_015.AltreOpColumn), dt750_015.AltreOpColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				' The setter takes no sign flag, so the value goes to SetField as given. The
				' column and bridator name are passed separately and must name the same column when
				' either is renamed.
				SetField(Me(dt750_015.AltreOpColumn), value, dt750_015.AltreOpColumn.ColumnName)
			End Set
		End Property
		''' <summary>
		''' This indexed overload hands the caller's flag to GetFieldlong unchanged. The plain
		''' getter always passes False, so callers needing the flag must use this form. Every
		''' amount below repeats the same pair.
		''' </summary>
		Public ReadOnly Property AltreOp(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.AltreOpColumn), dt750_015.AltreOpColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property G17_StudiB() As Long
			Get
				Return GetFieldlong(Me(dt750_015.G17_StudiBColumn), dt750_015.G17_StudiBColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.G17_StudiBColumn), value, dt750_015.G17_StudiBColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property G17_StudiB(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.G17_StudiBColumn), dt750_015.G17_StudiBColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property Iva() As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaColumn), dt750_015.IvaColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.IvaColumn), value, dt750_015.IvaColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Iva(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaColumn), dt750_015.IvaColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property SplitPayment() As Long
			Get
				Return GetFieldlong(Me(dt750_015.SplitPaymentColumn), dt750_015.SplitPaymentColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.SplitPaymentColumn), value, dt750_015.SplitPaymentColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property SplitPayment(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.SplitPaymentColumn), dt750_015.SplitPaymentColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property IvaDiCuiAnniPrec() As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaDiCuiAnniPrecColumn), dt750_015.IvaDiCuiAnniPrecColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.IvaDiCuiAnniPrecColumn), value, dt750_015.IvaDiCuiAnniPrecColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property IvaDiCuiAnniPrec(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaDiCuiAnniPrecColumn), dt750_015.IvaDiCuiAnniPrecColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property IvaDiCuiAnnoCorr() As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaDiCuiAnnoCorrColumn), dt750_015.IvaDiCuiAnnoCorrColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.IvaDiCuiAnnoCorrColumn), value, dt750_015.IvaDiCuiAnnoCorrColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property IvaDiCuiAnnoCorr(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaDiCuiAnnoCorrColumn), dt750_015.IvaDiCuiAnnoCorrColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property G19_StudiC() As Long
			Get
				Return GetFieldlong(Me(dt750_015.G19_StudiCColumn), dt750_015.G19_StudiCColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.G19_StudiCColumn), value, dt750_015.G19_StudiCColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property G19_StudiC(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.G19_StudiCColumn), dt750_015.G19_StudiCColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AltraIva() As Long
			Get
				Return GetFieldlong(Me(dt750_015.AltraIvaColumn), dt750_015.AltraIvaColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.AltraIvaColumn), value, dt750_015.AltraIvaColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property AltraIva(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.AltraIvaColumn), dt750_015.AltraIvaColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property E18A() As Long
			Get
				Return GetFieldlong(Me(dt750_015.E18AColumn), dt750_015.E18AColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.E18AColumn), value, dt750_015.E18AColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property E18A(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.E18AColumn), dt750_015.E18AColumn.ColumnName, bolNegative)
			End Get
		End Property
		''' <summary>
		''' System fields are read with GetFieldString and GetFieldInt, which take no sign flag,
		''' so they have no indexed overload.
		''' </summary>
		Public Property Sys_NumArc() As String
			Get
				Return GetFieldString(Me(dt750_015.Sys_NumArcColumn), dt750_015.Sys_NumArcColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				SetField(Me(dt750_015.Sys_NumArcColumn), value, dt750_015.Sys_NumArcColumn.ColumnName)
			End Set
		End Property
		''' <summary>
		''' Sys_Identity and Sys_NumDic are Integer, unlike the Long amounts, so a value above
		''' Integer.MaxValue cannot be assigned through these properties.
		''' </summary>
		Public Property Sys_Identity() As Integer
			Get
				Return GetFieldInt(Me(dt750_015.Sys_IdentityColumn), dt750_015.Sys_IdentityColumn.ColumnName)
			End Get
			Set(ByVal value As Integer)
				SetField(Me(dt750_015.Sys_IdentityColumn), value, dt750_015.Sys_IdentityColumn.ColumnName)
			End Set
		End Property
		Public Property Sys_NumDic() As Integer
			Get
				Return GetFieldInt(Me(dt750_015.Sys_NumDicColumn), dt750_015.Sys_NumDicColumn.ColumnName)
			End Get
			Set(ByVal value As Integer)
				SetField(Me(dt750_015.Sys_NumDicColumn), value, dt750_015.Sys_NumDicColumn.ColumnName)
			End Set
		End Property
	End Class

#End Region

End Class
