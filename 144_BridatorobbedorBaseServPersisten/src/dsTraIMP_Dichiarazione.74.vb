#Region "Imports"

Imports Bridator.Framework.Base.Serv_DefBase

#End Region

Partial Public Class dsTraIMP_Dichiarazione
	Inherits DataSetBase
    
	Partial Public Class _IMP_280Row
		Inherits DataRowBase
		
	#Region "Declarations"
		
	#End Region
		
#Region "Properties Changed"
	
		
		#Region "AccTFRFondi"
		
    ''' <summary>
    ''' This amount is exposed here only through the bolNegative overload. It has no settable form
    ''' in this class.
    ''' </summary>
    Public ReadOnly Property AccTFRFondi(bolNegative As Boolean) As Int64
				Get
					' The raw cell value, which may be DBNull.Value, is handed to GetFieldInt64 as
					' is. Any handling of DBNull and of bolNegative happens there.
					Return GetFieldInt64(Me(dtIMP_280.AccTFRFondiColumn), dtIMP_280.AccTFRFondiColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "EsenteIva"
		
    ''' <summary>
    ''' This is the only text field among the amounts. It has no bolNegative overload.
    ''' </summary>
    Public Property EsenteIva as String
		Get
			' Reading Me(column) on a row in the Deleted state throws
			' DeletedRowInaccessibleException, so every getter in this class fails on deleted
			' rows.
			Return GetFieldString(Me(dtIMP_280.EsenteIvaColumn), dtIMP_280.EsenteIvaColumn.ColumnName)
		End Get
		Set (value as String)
			' The current cell value is read before the new one is passed to SetField. Because of
			' that read, setters also throw on a deleted row.
			SetField(Me(dtIMP_280.EsenteIvaColumn), value, dtIMP_280.EsenteIvaColumn.ColumnName)
		end set
    End Property
		
		#End Region
		
		#Region "VolAff"
		
    ''' <summary>
    ''' Each amount has two members with the same name. The plain one reads and writes the stored
    ''' value, and the overload that takes bolNegative is read-only. A call without arguments binds
    ''' to the plain one.
    ''' </summary>
    Public Property VolAff as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.VolAffColumn), dtIMP_280.VolAffColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.VolAffColumn), value, dtIMP_280.VolAffColumn.ColumnName)
			end set
		End Property
		
    ''' <summary>
    ''' The flag is only forwarded to GetFieldInt64. This overload does not change the stored value.
    ''' </summary>
    Public ReadOnly Property VolAff(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.VolAffColumn), dtIMP_280.VolAffColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "AltreOp"
		
    Public Property AltreOp as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.AltreOpColumn), dtIMP_280.AltreOpColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.AltreOpColumn), value, dtIMP_280.AltreOpColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property AltreOp(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.AltreOpColumn), dtIMP_280.AltreOpColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "Iva"
		
    Public Property Iva as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.IvaColumn), dtIMP_280.IvaColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.IvaColumn), value, dtIMP_280.IvaColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property Iva(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.IvaColumn), dtIMP_280.IvaColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "IvaDiCuiAnniPrec"
		
    Public Property IvaDiCuiAnniPrec as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.IvaDiCuiAnniPrecColumn), dtIMP_280.IvaDiCuiAnniPrecColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.IvaDiCuiAnniPrecColumn), value, dtIMP_280.IvaDiCuiAnniPrecColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property IvaDiCuiAnniPrec(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.IvaDiCuiAnniPrecColumn), dtIMP_280.IvaDiCuiAnniPrecColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "IvaDiCuiAnnoCorr"
		
    Public Property IvaDiCuiAnnoCorr as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.IvaDiCuiAnnoCorrColumn), dtIMP_280.IvaDiCuiAnnoCorrColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.IvaDiCuiAnnoCorrColumn), value, dtIMP_280.IvaDiCuiAnnoCorrColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property IvaDiCuiAnnoCorr(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.IvaDiCuiAnnoCorrColumn), dtIMP_280.IvaDiCuiAnnoCorrColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "IvaIntrattenimento"
		
    Public Property IvaIntrattenimento as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.IvaIntrattenimentoColumn), dtIMP_280.IvaIntrattenimentoColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.IvaIntrattenimentoColumn), value, dtIMP_280.IvaIntrattenimentoColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property IvaIntrattenimento(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.IvaIntrattenimentoColumn), dtIMP_280.IvaIntrattenimentoColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "AltraIva"
		
    Public Property AltraIva as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.AltraIvaColumn), dtIMP_280.AltraIvaColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.AltraIvaColumn), value, dtIMP_280.AltraIvaColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property AltraIva(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.AltraIvaColumn), dtIMP_280.AltraIvaColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "F32_StudiB"
		
    Public Property F32_StudiB as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.F32_StudiBColumn), dtIMP_280.F32_StudiBColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.F32_StudiBColumn), value, dtIMP_280.F32_StudiBColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property F32_StudiB(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.F32_StudiBColumn), dtIMP_280.F32_StudiBColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "F35_StudiC"
		
    Public Property F35_StudiC as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.F35_StudiCColumn), dtIMP_280.F35_StudiCColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.F35_StudiCColumn), value, dtIMP_280.F35_StudiCColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property F35_StudiC(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.F35_StudiCColumn), dtIMP_280.F35_StudiCColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "SplitPayment"
		
    Public Property SplitPayment as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.SplitPaymentColumn), dtIMP_280.SplitPaymentColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.SplitPaymentColumn), value, dtIMP_280.SplitPaymentColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property SplitPayment(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.SplitPaymentColumn), dtIMP_280.SplitPaymentColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "IntCanoniImm_Tot"
		
    Public Property IntCanoniImm_Tot as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.IntCanoniImm_TotColumn), dtIMP_280.IntCanoniImm_TotColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.IntCanoniImm_TotColumn), value, dtIMP_280.IntCanoniImm_TotColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property IntCanoniImm_Tot(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.IntCanoniImm_TotColumn), dtIMP_280.IntCanoniImm_TotColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "IntCanoniMat_Tot"
		
    Public Property IntCanoniMat_Tot as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.IntCanoniMat_TotColumn), dtIMP_280.IntCanoniMat_TotColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.IntCanoniMat_TotColumn), value, dtIMP_280.IntCanoniMat_TotColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property IntCanoniMat_Tot(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.IntCanoniMat_TotColumn), dtIMP_280.IntCanoniMat_TotColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "IntCanoniImm_Ded"
		
    Public Property IntCanoniImm_Ded as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.IntCanoniImm_DedColumn), dtIMP_280.IntCanoniImm_DedColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.IntCanoniImm_DedColumn), value, dtIMP_280.IntCanoniImm_DedColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property IntCanoniImm_Ded(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.IntCanoniImm_DedColumn), dtIMP_280.IntCanoniImm_DedColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "IntCanoniMat_Ded"
		
    Public Property IntCanoniMat_Ded as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.IntCanoniMat_DedColumn), dtIMP_280.IntCanoniMat_DedColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.IntCanoniMat_DedColumn), value, dtIMP_280.IntCanoniMat_DedColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property IntCanoniMat_Ded(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.IntCanoniMat_DedColumn), dtIMP_280.IntCanoniMat_DedColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "TotCompPosNeg"
		
    Public Property TotCompPosNeg as Int64
			Get
				Return GetFieldInt64(Me(dtIMP_280.TotCompPosNegColumn), dtIMP_280.TotCompPosNegColumn.ColumnName)
			End Get
			Set (value as Int64)
				SetField(Me(dtIMP_280.TotCompPosNegColumn), value, dtIMP_280.TotCompPosNegColumn.ColumnName)
			end set
		End Property
		
    Public ReadOnly Property TotCompPosNeg(bolNegative As Boolean) As Int64
				Get
					Return GetFieldInt64(Me(dtIMP_280.TotCompPosNegColumn), dtIMP_280.TotCompPosNegColumn.ColumnName, bolNegative)
				End Get
			End Property
		
		#End Region
		
		#Region "Sys_NumArc"
		
    ''' <summary>
    ''' The Sys_ fields carry no bolNegative overload, so they are always read as stored.
    ''' </summary>
    Public Property Sys_NumArc as String
		Get
			Return GetFieldString(Me(dtIMP_280.Sys_NumArcColumn), dtIMP_280.Sys_NumArcColumn.ColumnName)
		End Get
		Set (value as String)
			SetField(Me(dtIMP_280.Sys_NumArcColumn), value, dtIMP_280.Sys_NumArcColumn.ColumnName)
		end set
    End Property
		
		#End Region
		
		#Region "Sys_Identity"
		
    ''' <summary>
    ''' This is Int32 and goes through GetFieldInt, unlike the Int64 amounts. Values outside the
    ''' Int32 range cannot be held here.
    ''' </summary>
    Public Property Sys_Identity as Int32
			Get
				Return GetFieldInt(Me(dtIMP_280.Sys_IdentityColumn), dtIMP_280.Sys_IdentityColumn.ColumnName)
			End Get
			Set (value as Int32)
				SetField(Me(dtIMP_280.Sys_IdentityColumn), value, dtIMP_280.Sys_IdentityColumn.ColumnName)
			end set
		End Property
		
		#End Region
		
		#Region "Sys_NumDic"
		
    ''' <summary>
    ''' This is read as Int32 through GetFieldInt, the same as Sys_Identity.
    ''' </summary>
    Public Property Sys_NumDic as Int32
			Get
				Return GetFieldInt(Me(dtIMP_280.Sys_NumDicColumn), dtIMP_280.Sys_NumDicColumn.ColumnName)
			End Get
			Set (value as Int32)
				SetField(Me(dtIMP_280.Sys_NumDicColumn), value, dtIMP_280.Sys_NumDicColumn.ColumnName)
			end set
		End Property
		
		#End Region
		
#End Region
		
		''' <summary>
		''' This links the row to bridator _IMP_072Row parent through the relation named
		''' "IMP_072IMP_280". The name is only resolved at run time, so it must match the relation
		''' defined in the data set.
		''' </summary>
		Public Property _IMP_072RowParent() As _IMP_072Row
	        Get
				' GetParentRow returns Nothing when no parent row matches the key columns, and
				' CType passes Nothing through. Callers must therefore handle a missing parent.
				Return CType(Me.GetParentRow(Me.Table.ParentRelations("IMP_072IMP_280")),_IMP_072Row)
			End Get
	        Set(byVal value As _IMP_072Row)
				' This copies the parent's key values into this row's foreign key columns for this
				' relation only. Other parent relations of the table are not touched.
				Me.SetParentRow(value, Me.Table.ParentRelations("IMP_072IMP_280"))
	        End Set
		End Property
		
	End Class
	
End Class
