Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _IMP_024Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region "Campi"

    ''' <summary>
    ''' Each Decimal field comes as a pair: this read-write property and a read-only overload that
    ''' takes bolNegative. The parameterless getter always passes False, so H_1_1_NoIrap returns the
    ''' same as H_1_1_NoIrap(False). Keep both forms when adding a column, since callers may use
    ''' either one.
    ''' </summary>
    Public Property H_1_1_NoIrap() As Decimal
      Get
        ' The column name is taken from the column object rather than written as a literal. A
        ' rename in the table therefore stays consistent here without edits.
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_1_1_NoIrapColumn), dtIMP_024.H_1_1_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        ' Writes go only through this parameterless setter. The bolNegative overload is read-only,
        ' so a sign-adjusted reading cannot be stored back through it. Reading with True and
        ' writing the result here would store that adjusted value as the raw field.
        Me.SetField(Me.Item(dtIMP_024.H_1_1_NoIrapColumn), value, dtIMP_024.H_1_1_NoIrapColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' bolNegative is passed straight to GetFieldDec with no handling of bridator own here. Whatever the
    ''' flag changes in the result is decided by GetFieldDec alone.
    ''' </summary>
    Public ReadOnly Property H_1_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_1_1_NoIrapColumn), dtIMP_024.H_1_1_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_2_1_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_2_1_NoIrapColumn), dtIMP_024.H_2_1_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_2_1_NoIrapColumn), value, dtIMP_024.H_2_1_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_2_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_2_1_NoIrapColumn), dtIMP_024.H_2_1_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' H_Tot_1_NoIrap is stored like any other column. Nothing here adds up H_1_1_NoIrap and
    ''' H_2_1_NoIrap, so writing those parts leaves this total as it was until a caller sets it.
    ''' </summary>
    Public Property H_Tot_1_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Tot_1_NoIrapColumn), dtIMP_024.H_Tot_1_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_Tot_1_NoIrapColumn), value, dtIMP_024.H_Tot_1_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_Tot_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Tot_1_NoIrapColumn), dtIMP_024.H_Tot_1_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_Plus_2_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Plus_2_NoIrapColumn), dtIMP_024.H_Plus_2_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_Plus_2_NoIrapColumn), value, dtIMP_024.H_Plus_2_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_Plus_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Plus_2_NoIrapColumn), dtIMP_024.H_Plus_2_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_1_2_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_1_2_NoIrapColumn), dtIMP_024.H_1_2_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_1_2_NoIrapColumn), value, dtIMP_024.H_1_2_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_1_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_1_2_NoIrapColumn), dtIMP_024.H_1_2_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_2_2_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_2_2_NoIrapColumn), dtIMP_024.H_2_2_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_2_2_NoIrapColumn), value, dtIMP_024.H_2_2_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_2_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_2_2_NoIrapColumn), dtIMP_024.H_2_2_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_3_2_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_3_2_NoIrapColumn), dtIMP_024.H_3_2_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_3_2_NoIrapColumn), value, dtIMP_024.H_3_2_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_3_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_3_2_NoIrapColumn), dtIMP_024.H_3_2_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' As with the first total, this value is stored rather than derived. Changing H_1_2_NoIrap,
    ''' H_2_2_NoIrap or H_3_2_NoIrap does not update it.
    ''' </summary>
    Public Property H_Tot_2_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Tot_2_NoIrapColumn), dtIMP_024.H_Tot_2_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_Tot_2_NoIrapColumn), value, dtIMP_024.H_Tot_2_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_Tot_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Tot_2_NoIrapColumn), dtIMP_024.H_Tot_2_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_Plus_Imp_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Plus_Imp_NoIrapColumn), dtIMP_024.H_Plus_Imp_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_Plus_Imp_NoIrapColumn), value, dtIMP_024.H_Plus_Imp_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_Plus_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Plus_Imp_NoIrapColumn), dtIMP_024.H_Plus_Imp_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_1_Imp_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_1_Imp_NoIrapColumn), dtIMP_024.H_1_Imp_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_1_Imp_NoIrapColumn), value, dtIMP_024.H_1_Imp_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_1_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_1_Imp_NoIrapColumn), dtIMP_024.H_1_Imp_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_2_Imp_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_2_Imp_NoIrapColumn), dtIMP_024.H_2_Imp_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_2_Imp_NoIrapColumn), value, dtIMP_024.H_2_Imp_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_2_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_2_Imp_NoIrapColumn), dtIMP_024.H_2_Imp_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_3_Imp_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_3_Imp_NoIrapColumn), dtIMP_024.H_3_Imp_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_3_Imp_NoIrapColumn), value, dtIMP_024.H_3_Imp_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_3_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_3_Imp_NoIrapColumn), dtIMP_024.H_3_Imp_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_Plus_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Plus_NoIrapColumn), dtIMP_024.H_Plus_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_Plus_NoIrapColumn), value, dtIMP_024.H_Plus_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_Plus_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Plus_NoIrapColumn), dtIMP_024.H_Plus_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property H_1_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_1_NoIrapColumn), dtIMP_024.H_1_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_1_NoIrapColumn), value, dtIMP_024.H_1_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_1_NoIrapColumn), dtIMP_024.H_1_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' This is another stored figure with no derivation in this class. It stays as last written,
    ''' whatever the other hour fields hold.
    ''' </summary>
    Public Property H_Tot_NoIrap() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Tot_NoIrapColumn), dtIMP_024.H_Tot_NoIrapColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.H_Tot_NoIrapColumn), value, dtIMP_024.H_Tot_NoIrapColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property H_Tot_NoIrap(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.H_Tot_NoIrapColumn), dtIMP_024.H_Tot_NoIrapColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The PagPer fields follow the same pattern as the hour fields. Each has a Decimal getter and
    ''' setter, plus a read-only overload whose default reading passes False.
    ''' </summary>
    Public Property NoSoci_PagPer() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.NoSoci_PagPerColumn), dtIMP_024.NoSoci_PagPerColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.NoSoci_PagPerColumn), value, dtIMP_024.NoSoci_PagPerColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property NoSoci_PagPer(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.NoSoci_PagPerColumn), dtIMP_024.NoSoci_PagPerColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Prof_PagPer() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.Prof_PagPerColumn), dtIMP_024.Prof_PagPerColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.Prof_PagPerColumn), value, dtIMP_024.Prof_PagPerColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property Prof_PagPer(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.Prof_PagPerColumn), dtIMP_024.Prof_PagPerColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property CoCoCo_PagPer() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.CoCoCo_PagPerColumn), dtIMP_024.CoCoCo_PagPerColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.CoCoCo_PagPerColumn), value, dtIMP_024.CoCoCo_PagPerColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property CoCoCo_PagPer(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.CoCoCo_PagPerColumn), dtIMP_024.CoCoCo_PagPerColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property SocCoCoCo_PagPer() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.SocCoCoCo_PagPerColumn), dtIMP_024.SocCoCoCo_PagPerColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.SocCoCoCo_PagPerColumn), value, dtIMP_024.SocCoCoCo_PagPerColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property SocCoCoCo_PagPer(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.SocCoCoCo_PagPerColumn), dtIMP_024.SocCoCoCo_PagPerColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' ChkDiffArr is the only text field in this row. It is read with GetFieldString, which takes
    ''' no bolNegative flag, so it has no read-only overload as the Decimal fields do. Nothing here
    ''' links bridator value to DicuiImpDiffArr: setting one neither changes nor clears the other, and
    ''' any rule that keeps the two consistent lives outside this class.
    ''' </summary>
    Public Property ChkDiffArr() As String
      Get
        Return Me.GetFieldString(Me.Item(dtIMP_024.ChkDiffArrColumn), dtIMP_024.ChkDiffArrColumn.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(dtIMP_024.ChkDiffArrColumn), value, dtIMP_024.ChkDiffArrColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' DicuiImpDiffArr keeps the usual pair of a read-write property and a read-only bolNegative
    ''' overload. It is written independently of ChkDiffArr, so a caller that changes the flag must
    ''' set this amount itself.
    ''' </summary>
    Public Property DicuiImpDiffArr() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.DicuiImpDiffArrColumn), dtIMP_024.DicuiImpDiffArrColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dtIMP_024.DicuiImpDiffArrColumn), value, dtIMP_024.DicuiImpDiffArrColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property DicuiImpDiffArr(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dtIMP_024.DicuiImpDiffArrColumn), dtIMP_024.DicuiImpDiffArrColumn.ColumnName, bolNegative)
      End Get
    End Property

#End Region

  End Class

End Class
