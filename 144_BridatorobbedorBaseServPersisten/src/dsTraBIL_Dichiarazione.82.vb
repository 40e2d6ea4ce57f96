Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

	    ''' <summary>
	    ''' Amount fields are Long, a 64-bit integer, so the values kept through this row carry no
	    ''' fractional part.
	    ''' </summary>
	    Public Property NoGaraDAbb As Long
		    Get
			   ' The cell is picked by the DataColumn object, not by bridator name. The name passed
			   ' here only travels to GetFieldlong, so it does not choose which cell is read.
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.NoGaraDAbbColumn), Me.dtBIL_006.NoGaraDAbbColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   ' The current cell value goes in first, then the new value, then the column name.
			   ' Every setter in this row uses this same SetField call shape, so keep the order
			   ' when adding fields.
			   SetField(MyBase.Item(Me.dtBIL_006.NoGaraDAbbColumn), Value, Me.dtBIL_006.NoGaraDAbbColumn.ColumnName)
		    End Set
	    End Property

	    ''' <summary>
	    ''' This overload shares bridator name with the read/write property above, and VB tells the two
	    ''' apart by the argument list. The plain getter is this one with bolNegative fixed at
	    ''' False, so a change to how the field is read has to be made in both. It has no setter, so
	    ''' writes go through the plain property.
	    ''' </summary>
	    Public ReadOnly Property NoGaraDAbb(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.NoGaraDAbbColumn), Me.dtBIL_006.NoGaraDAbbColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    ''' <summary>
	    ''' Text fields have no bolNegative overload, since GetFieldString takes no sign option.
	    ''' Only the Long amounts come in pairs.
	    ''' </summary>
	    Public Property CommentoDGaranzie As String
		    Get
			   Return GetFieldString(MyBase.Item(Me.dtBIL_006.CommentoDGaranzieColumn), Me.dtBIL_006.CommentoDGaranzieColumn.ColumnName)
		    End Get
		    Set(ByVal Value As String)
			   SetField(MyBase.Item(Me.dtBIL_006.CommentoDGaranzieColumn), Value, Me.dtBIL_006.CommentoDGaranzieColumn.ColumnName)
		    End Set
	    End Property

	    Public Property IntroDRetro As String
		    Get
			   Return GetFieldString(MyBase.Item(Me.dtBIL_006.IntroDRetroColumn), Me.dtBIL_006.IntroDRetroColumn.ColumnName)
		    End Get
		    Set(ByVal Value As String)
			   SetField(MyBase.Item(Me.dtBIL_006.IntroDRetroColumn), Value, Me.dtBIL_006.IntroDRetroColumn.ColumnName)
		    End Set
	    End Property

	    Public Property DRetroBanche As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroBancheColumn), Me.dtBIL_006.DRetroBancheColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.DRetroBancheColumn), Value, Me.dtBIL_006.DRetroBancheColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property DRetroBanche(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroBancheColumn), Me.dtBIL_006.DRetroBancheColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property DRetroAlFin As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroAlFinColumn), Me.dtBIL_006.DRetroAlFinColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.DRetroAlFinColumn), Value, Me.dtBIL_006.DRetroAlFinColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property DRetroAlFin(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroAlFinColumn), Me.dtBIL_006.DRetroAlFinColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property DRetroVsFo As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsFoColumn), Me.dtBIL_006.DRetroVsFoColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.DRetroVsFoColumn), Value, Me.dtBIL_006.DRetroVsFoColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property DRetroVsFo(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsFoColumn), Me.dtBIL_006.DRetroVsFoColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property DRetroVsContr As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsContrColumn), Me.dtBIL_006.DRetroVsContrColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.DRetroVsContrColumn), Value, Me.dtBIL_006.DRetroVsContrColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property DRetroVsContr(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsContrColumn), Me.dtBIL_006.DRetroVsContrColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property DRetroVsColl As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsCollColumn), Me.dtBIL_006.DRetroVsCollColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.DRetroVsCollColumn), Value, Me.dtBIL_006.DRetroVsCollColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property DRetroVsColl(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsCollColumn), Me.dtBIL_006.DRetroVsCollColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property DRetroVsAnti As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsAntiColumn), Me.dtBIL_006.DRetroVsAntiColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.DRetroVsAntiColumn), Value, Me.dtBIL_006.DRetroVsAntiColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property DRetroVsAnti(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsAntiColumn), Me.dtBIL_006.DRetroVsAntiColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property DRetroVsConControll As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsConControllColumn), Me.dtBIL_006.DRetroVsConControllColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.DRetroVsConControllColumn), Value, Me.dtBIL_006.DRetroVsConControllColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property DRetroVsConControll(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroVsConControllColumn), Me.dtBIL_006.DRetroVsConControllColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property DRetroAltri As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroAltriColumn), Me.dtBIL_006.DRetroAltriColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.DRetroAltriColumn), Value, Me.dtBIL_006.DRetroAltriColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property DRetroAltri(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroAltriColumn), Me.dtBIL_006.DRetroAltriColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    ''' <summary>
	    ''' DRetroTotale is a stored column like the others, not a computed one. Nothing in this row
	    ''' adds DRetroBanche through DRetroAltri into it, so changing a component leaves the total
	    ''' as it was until the total is set too. For example, moving DRetroBanche from 100 to 150
	    ''' leaves a stored total of 400 at 400.
	    ''' </summary>
	    Public Property DRetroTotale As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroTotaleColumn), Me.dtBIL_006.DRetroTotaleColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.DRetroTotaleColumn), Value, Me.dtBIL_006.DRetroTotaleColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property DRetroTotale(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.DRetroTotaleColumn), Me.dtBIL_006.DRetroTotaleColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    ''' <summary>
	    ''' This column is separate from IntroDRetro. Both are free text with no link to the DRetro
	    ''' amounts, so setting an amount leaves them unchanged.
	    ''' </summary>
	    Public Property CommentoDRetro As String
		    Get
			   Return GetFieldString(MyBase.Item(Me.dtBIL_006.CommentoDRetroColumn), Me.dtBIL_006.CommentoDRetroColumn.ColumnName)
		    End Get
		    Set(ByVal Value As String)
			   SetField(MyBase.Item(Me.dtBIL_006.CommentoDRetroColumn), Value, Me.dtBIL_006.CommentoDRetroColumn.ColumnName)
		    End Set
	    End Property

	    Public Property IntroFinaSoci As String
		    Get
			   Return GetFieldString(MyBase.Item(Me.dtBIL_006.IntroFinaSociColumn), Me.dtBIL_006.IntroFinaSociColumn.ColumnName)
		    End Get
		    Set(ByVal Value As String)
			   SetField(MyBase.Item(Me.dtBIL_006.IntroFinaSociColumn), Value, Me.dtBIL_006.IntroFinaSociColumn.ColumnName)
		    End Set
	    End Property

	    ''' <summary>
	    ''' Q_D3 follows the same pattern as the other amounts. It has a read/write property with
	    ''' bolNegative False and a read-only overload that passes the caller's flag through.
	    ''' </summary>
	    Public Property Q_D3 As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D3Column), Me.dtBIL_006.Q_D3Column.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.Q_D3Column), Value, Me.dtBIL_006.Q_D3Column.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property Q_D3(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D3Column), Me.dtBIL_006.Q_D3Column.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property QuotaPostSca As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.QuotaPostScaColumn), Me.dtBIL_006.QuotaPostScaColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.QuotaPostScaColumn), Value, Me.dtBIL_006.QuotaPostScaColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property QuotaPostSca(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.QuotaPostScaColumn), Me.dtBIL_006.QuotaPostScaColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property CommentoFinaSoci As String
		    Get
			   Return GetFieldString(MyBase.Item(Me.dtBIL_006.CommentoFinaSociColumn), Me.dtBIL_006.CommentoFinaSociColumn.ColumnName)
		    End Get
		    Set(ByVal Value As String)
			   SetField(MyBase.Item(Me.dtBIL_006.CommentoFinaSociColumn), Value, Me.dtBIL_006.CommentoFinaSociColumn.ColumnName)
		    End Set
	    End Property

	    Public Property CommentoD As String
		    Get
			   Return GetFieldString(MyBase.Item(Me.dtBIL_006.CommentoDColumn), Me.dtBIL_006.CommentoDColumn.ColumnName)
		    End Get
		    Set(ByVal Value As String)
			   SetField(MyBase.Item(Me.dtBIL_006.CommentoDColumn), Value, Me.dtBIL_006.CommentoDColumn.ColumnName)
		    End Set
	    End Property

	    Public Property IntroE As String
		    Get
			   Return GetFieldString(MyBase.Item(Me.dtBIL_006.IntroEColumn), Me.dtBIL_006.IntroEColumn.ColumnName)
		    End Get
		    Set(ByVal Value As String)
			   SetField(MyBase.Item(Me.dtBIL_006.IntroEColumn), Value, Me.dtBIL_006.IntroEColumn.ColumnName)
		    End Set
	    End Property

	    Public Property Ratei As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.RateiColumn), Me.dtBIL_006.RateiColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.RateiColumn), Value, Me.dtBIL_006.RateiColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property Ratei(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.RateiColumn), Me.dtBIL_006.RateiColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    ''' <summary>
	    ''' VarRatei has bridator own column. Nothing in this row derives it from Ratei or updates it
	    ''' when Ratei changes, so each one is written on bridator own.
	    ''' </summary>
	    Public Property VarRatei As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.VarRateiColumn), Me.dtBIL_006.VarRateiColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.VarRateiColumn), Value, Me.dtBIL_006.VarRateiColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property VarRatei(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.VarRateiColumn), Me.dtBIL_006.VarRateiColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property AltriRisc As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.AltriRiscColumn), Me.dtBIL_006.AltriRiscColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.AltriRiscColumn), Value, Me.dtBIL_006.AltriRiscColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property AltriRisc(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.AltriRiscColumn), Me.dtBIL_006.AltriRiscColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    ''' <summary>
	    ''' VarAltriRisc has bridator own column too. Setting AltriRisc leaves it unchanged.
	    ''' </summary>
	    Public Property VarAltriRisc As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.VarAltriRiscColumn), Me.dtBIL_006.VarAltriRiscColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.VarAltriRiscColumn), Value, Me.dtBIL_006.VarAltriRiscColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property VarAltriRisc(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.VarAltriRiscColumn), Me.dtBIL_006.VarAltriRiscColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    ''' <summary>
	    ''' E and Q_E are plain stored amounts. Their getters return the cell as it is and do not
	    ''' work one out from the other or from Ratei and AltriRisc.
	    ''' </summary>
	    Public Property E As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.EColumn), Me.dtBIL_006.EColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.EColumn), Value, Me.dtBIL_006.EColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property E(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.EColumn), Me.dtBIL_006.EColumn.ColumnName, bolNegative)
		    End Get
	    End Property

	    Public Property Q_E As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_EColumn), Me.dtBIL_006.Q_EColumn.ColumnName, False)
		    End Get
		    Set(ByVal Value As Long)
			   SetField(MyBase.Item(Me.dtBIL_006.Q_EColumn), Value, Me.dtBIL_006.Q_EColumn.ColumnName)
		    End Set
	    End Property

	    Public ReadOnly Property Q_E(ByVal bolNegative As Boolean) As Long
		    Get
			   Return GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_EColumn), Me.dtBIL_006.Q_EColumn.ColumnName, bolNegative)
		    End Get
	    End Property


    End Class

End Class
