Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
	Partial Public Class _BIL_301Row
		Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
		Public Property CodFisPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.CodFisPresDelColumn), dtBIL_301.CodFisPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.CodFisPresDelColumn), value, dtBIL_301.CodFisPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property CodComResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.CodComResPresDelColumn), dtBIL_301.CodComResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.CodComResPresDelColumn), value, dtBIL_301.CodComResPresDelColumn.ColumnName)
			End Set
		End Property
		
        Public Property ComResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.ComResPresDelColumn), dtBIL_301.ComResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.ComResPresDelColumn), value, dtBIL_301.ComResPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property PrResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.PrResPresDelColumn), dtBIL_301.PrResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.PrResPresDelColumn), value, dtBIL_301.PrResPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property CapResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.CapResPresDelColumn), dtBIL_301.CapResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.CapResPresDelColumn), value, dtBIL_301.CapResPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property IndResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.IndResPresDelColumn), dtBIL_301.IndResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.IndResPresDelColumn), value, dtBIL_301.IndResPresDelColumn.ColumnName)
			End Set
		End Property
		
        Public Property TelefonoPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.TelefonoPresDelColumn), dtBIL_301.TelefonoPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.TelefonoPresDelColumn), value, dtBIL_301.TelefonoPresDelColumn.ColumnName)
			End Set
		End Property
		
        Public Property EMailPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.EMailPresDelColumn), dtBIL_301.EMailPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.EMailPresDelColumn), value, dtBIL_301.EMailPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property InsManProf() As Short
			Get
                Return Me.GetFieldShort(Me(dtBIL_301.InsManProfColumn), dtBIL_301.InsManProfColumn.ColumnName)
			End Get
			Set(ByVal value As Short)
				Me.SetField(Me(dtBIL_301.InsManProfColumn), value, dtBIL_301.InsManProfColumn.ColumnName)
			End Set
		End Property
		
        Public Property DataUltimoPeriodo() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_301.DataUltimoPeriodoColumn), dtBIL_301.DataUltimoPeriodoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_301.DataUltimoPeriodoColumn), value, dtBIL_301.DataUltimoPeriodoColumn.ColumnName)
            End Set
        End Property

        Public Property _BIL_001RowParent() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_301")), _BIL_001Row)
            End Get
            Set(ByVal value As _BIL_001Row)
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_301"))
            End Set
        End Property
    End Class
End Class
