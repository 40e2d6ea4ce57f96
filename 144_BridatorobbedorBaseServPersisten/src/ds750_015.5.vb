Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_015
  Inherits DataSetBase

  '---------------------------------------------------------------------------
  Partial Public Class _750_015Row
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

    '-------------------------------------------------------------------------
    Public ReadOnly Property E17(ByVal bolNegative As Boolean) As Long
      Get
        ' E17 is exposed only through this flagged read; this class declares no parameterless
        ' form and no setter for it, so E17 cannot be written through this row class.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17Column), Me.dt750_015.E17Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17AlbMan() As Long
      Get
        ' The parameterless getter always passes False, so E17AlbMan and E17AlbMan(False) return
        ' the same value; only the overload lets the caller choose. The same pairing holds for
        ' every Long amount in this row.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AlbManColumn), Me.dt750_015.E17AlbManColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' The setter takes no flag: the Long goes to SetField as given, sign included, whichever
        ' reading is used on it later.
        Me.SetField(Me.Item(Me.dt750_015.E17AlbManColumn), value, Me.dt750_015.E17AlbManColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17AlbMan(ByVal bolNegative As Boolean) As Long
      Get
        ' VB tells the two E17AlbMan members apart by their argument list, so both read the same
        ' column; when editing one, keep both pointing at the same column object and at that
        ' column's own ColumnName.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AlbManColumn), Me.dt750_015.E17AlbManColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17ServMan() As Long
      Get
        ' Each call passes the column twice, once as the Item key and once by ColumnName; the
        ' two must always name the same column, or the value and the name handed to GetFieldlong
        ' disagree.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17ServManColumn), Me.dt750_015.E17ServManColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17ServManColumn), value, Me.dt750_015.E17ServManColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17ServMan(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17ServManColumn), Me.dt750_015.E17ServManColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17Alb() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AlbColumn), Me.dt750_015.E17AlbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17AlbColumn), value, Me.dt750_015.E17AlbColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17Alb(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AlbColumn), Me.dt750_015.E17AlbColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17Altre() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AltreColumn), Me.dt750_015.E17AltreColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17AltreColumn), value, Me.dt750_015.E17AltreColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17Altre(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AltreColumn), Me.dt750_015.E17AltreColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17Serv() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17ServColumn), Me.dt750_015.E17ServColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17ServColumn), value, Me.dt750_015.E17ServColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17Serv(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17ServColumn), Me.dt750_015.E17ServColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17_Ded() As Long
      Get
        ' E17_Ded uses the same plain and flagged pair as the other E17 amounts; the underscore
        ' is part of the column name and must match the table's E17_DedColumn.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17_DedColumn), Me.dt750_015.E17_DedColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17_DedColumn), value, Me.dt750_015.E17_DedColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17_Ded(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17_DedColumn), Me.dt750_015.E17_DedColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E18() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E18Column), Me.dt750_015.E18Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E18Column), value, Me.dt750_015.E18Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E18(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E18Column), Me.dt750_015.E18Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19CostiCarb() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19CostiCarbColumn), Me.dt750_015.E19CostiCarbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19CostiCarbColumn), value, Me.dt750_015.E19CostiCarbColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19CostiCarb(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19CostiCarbColumn), Me.dt750_015.E19CostiCarbColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19Altre() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19AltreColumn), Me.dt750_015.E19AltreColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19AltreColumn), value, Me.dt750_015.E19AltreColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19Altre(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19AltreColumn), Me.dt750_015.E19AltreColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19Flag() As Short
      Get
        ' Flag fields are Short and read through GetFieldShort, which takes no negative switch,
        ' so they have no flagged overload.
        Return Me.GetFieldShort(Me.Item(Me.dt750_015.E19FlagColumn), Me.dt750_015.E19FlagColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' The Short is stored as given; nothing in this class limits it to a set of option
        ' values.
        Me.SetField(Me.Item(Me.dt750_015.E19FlagColumn), value, Me.dt750_015.E19FlagColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property E19c1() As Long
      Get
        ' E19c1 to E19c4 each get the plain Long accessor plus the flagged read, like the other
        ' amounts.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c1Column), Me.dt750_015.E19c1Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19c1Column), value, Me.dt750_015.E19c1Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19c1(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c1Column), Me.dt750_015.E19c1Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19Flagc2() As Short
      Get
        ' E19Flagc2 sits between E19c1 and E19c2 in the listing but is a Short flag, not a Long
        ' amount; keep bridator type when changing the c-series.
        Return Me.GetFieldShort(Me.Item(Me.dt750_015.E19Flagc2Column), Me.dt750_015.E19Flagc2Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        Me.SetField(Me.Item(Me.dt750_015.E19Flagc2Column), value, Me.dt750_015.E19Flagc2Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property E19c2() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c2Column), Me.dt750_015.E19c2Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19c2Column), value, Me.dt750_015.E19c2Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19c2(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c2Column), Me.dt750_015.E19c2Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19c3() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c3Column), Me.dt750_015.E19c3Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19c3Column), value, Me.dt750_015.E19c3Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19c3(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c3Column), Me.dt750_015.E19c3Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19c4() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c4Column), Me.dt750_015.E19c4Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19c4Column), value, Me.dt750_015.E19c4Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19c4(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c4Column), Me.dt750_015.E19c4Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E20() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E20Column), Me.dt750_015.E20Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E20Column), value, Me.dt750_015.E20Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E20(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E20Column), Me.dt750_015.E20Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E21() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E21Column), Me.dt750_015.E21Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E21Column), value, Me.dt750_015.E21Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E21(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E21Column), Me.dt750_015.E21Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E21_Ires() As Long
      Get
        ' E21_Ires has bridator own column; this class does not derive it from E21 or from any other
        ' field.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E21_IresColumn), Me.dt750_015.E21_IresColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E21_IresColumn), value, Me.dt750_015.E21_IresColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E21_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E21_IresColumn), Me.dt750_015.E21_IresColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property MaggVal() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.MaggValColumn), Me.dt750_015.MaggValColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.MaggValColumn), value, Me.dt750_015.MaggValColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property MaggVal(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.MaggValColumn), Me.dt750_015.MaggValColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property RipE21() As Long
      Get
        ' RipE21 is likewise stored in bridator own column and not computed from E21 here; reading or
        ' writing one does not touch the other in this class.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.RipE21Column), Me.dt750_015.RipE21Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.RipE21Column), value, Me.dt750_015.RipE21Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property RipE21(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.RipE21Column), Me.dt750_015.RipE21Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property CalcMaggVal() As Short
      Get
        ' CalcMaggVal is a Short option column kept separate from the Long MaggVal amount; the
        ' two are read and written independently through their own columns.
        Return Me.GetFieldShort(Me.Item(Me.dt750_015.CalcMaggValColumn), Me.dt750_015.CalcMaggValColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        Me.SetField(Me.Item(Me.dt750_015.CalcMaggValColumn), value, Me.dt750_015.CalcMaggValColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota1() As String
      Get
        ' Notes are read through GetFieldString with only the column and bridator name; this class
        ' applies no length or content check.
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota1Column), Me.dt750_015.Annota1Column.ColumnName)
      End Get
      Set(ByVal value As String)
        ' The setter passes the String unchanged to SetField; Annota1 to Annota5 differ only in
        ' the column they use.
        Me.SetField(Me.Item(Me.dt750_015.Annota1Column), value, Me.dt750_015.Annota1Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota2() As String
      Get
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota2Column), Me.dt750_015.Annota2Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(Me.dt750_015.Annota2Column), value, Me.dt750_015.Annota2Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota3() As String
      Get
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota3Column), Me.dt750_015.Annota3Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(Me.dt750_015.Annota3Column), value, Me.dt750_015.Annota3Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota4() As String
      Get
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota4Column), Me.dt750_015.Annota4Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(Me.dt750_015.Annota4Column), value, Me.dt750_015.Annota4Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota5() As String
      Get
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota5Column), Me.dt750_015.Annota5Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(Me.dt750_015.Annota5Column), value, Me.dt750_015.Annota5Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------

  End Class
  '---------------------------------------------------------------------------

End Class
