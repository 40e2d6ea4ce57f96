Partial Public Class dsTraBIL_Dichiarazione
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _BIL_005Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' The bolNegative flag is passed straight to GetFieldlong. With True the amount is read
    ''' sign-reversed for negative presentation, so a stored 1500 comes back as -1500; with False
    ''' it comes back as stored.
    ''' </summary>
    Public Function get_BII3Ricla(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3RiclaColumn), dtBIL_005.BII3RiclaColumn.ColumnName, bolNegative)
    End Function

    ''' <summary>
    ''' Each amount has two readers: this property, which always reads the value as stored, and a
    ''' get_ function that lets the caller choose the sign. Both read the same column, so a value
    ''' written here is what the get_ function sees.
    ''' </summary>
    Public Property BII3Decre() As Long
      Get
        ' Me(column) returns the raw cell, which is DBNull.Value when the field is empty. No
        ' cast happens here, so what an empty field reads as is decided by GetFieldlong alone,
        ' for this and every getter below.
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3DecreColumn), dtBIL_005.BII3DecreColumn.ColumnName, False)
      End Get
      Set(value As Long)
        ' Writes go through SetField rather than assigning the row indexer directly, so every
        ' write uses the base class's handling for this column. Assigning Me(column) directly
        ' would bypass that handling.
        MyBase.SetField(Me(Me.dtBIL_005.BII3DecreColumn), value, dtBIL_005.BII3DecreColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3Decre(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3DecreColumn), dtBIL_005.BII3DecreColumn.ColumnName, bolNegative)
    End Function

    Public Property BII3Rival() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3RivalColumn), dtBIL_005.BII3RivalColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3RivalColumn), value, dtBIL_005.BII3RivalColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3Rival(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3RivalColumn), dtBIL_005.BII3RivalColumn.ColumnName, bolNegative)
    End Function

    Public Property BII3Ammo() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3AmmoColumn), dtBIL_005.BII3AmmoColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3AmmoColumn), value, dtBIL_005.BII3AmmoColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3Ammo(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3AmmoColumn), dtBIL_005.BII3AmmoColumn.ColumnName, bolNegative)
    End Function

    Public Property BII3UtiFndAmmo() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3UtiFndAmmoColumn), dtBIL_005.BII3UtiFndAmmoColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3UtiFndAmmoColumn), value, dtBIL_005.BII3UtiFndAmmoColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3UtiFndAmmo(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3UtiFndAmmoColumn), dtBIL_005.BII3UtiFndAmmoColumn.ColumnName, bolNegative)
    End Function

    Public Property BII3UtiFndSval() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3UtiFndSvalColumn), dtBIL_005.BII3UtiFndSvalColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3UtiFndSvalColumn), value, dtBIL_005.BII3UtiFndSvalColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3UtiFndSval(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3UtiFndSvalColumn), dtBIL_005.BII3UtiFndSvalColumn.ColumnName, bolNegative)
    End Function

    Public Property BII3Sval() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3SvalColumn), dtBIL_005.BII3SvalColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3SvalColumn), value, dtBIL_005.BII3SvalColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3Sval(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3SvalColumn), dtBIL_005.BII3SvalColumn.ColumnName, bolNegative)
    End Function

    Public Property BII3AltreVar() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3AltreVarColumn), dtBIL_005.BII3AltreVarColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3AltreVarColumn), value, dtBIL_005.BII3AltreVarColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3AltreVar(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3AltreVarColumn), dtBIL_005.BII3AltreVarColumn.ColumnName, bolNegative)
    End Function

    ''' <summary>
    ''' This is a stored field like the others. Setting the individual movement amounts does not
    ''' recalculate it here, so callers must write it themselves if it has to agree with them.
    ''' </summary>
    Public Property BII3TotVar() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3TotVarColumn), dtBIL_005.BII3TotVarColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3TotVarColumn), value, dtBIL_005.BII3TotVarColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3TotVar(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3TotVarColumn), dtBIL_005.BII3TotVarColumn.ColumnName, bolNegative)
    End Function

    Public Property BII3Costo() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3CostoColumn), dtBIL_005.BII3CostoColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3CostoColumn), value, dtBIL_005.BII3CostoColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3Costo(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3CostoColumn), dtBIL_005.BII3CostoColumn.ColumnName, bolNegative)
    End Function

    ''' <summary>
    ''' This is also a stored value, written independently of BII3RivalLegge and
    ''' BII3RivalEconomica; nothing in this row keeps the three in step.
    ''' </summary>
    Public Property BII3RivalTot() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3RivalTotColumn), dtBIL_005.BII3RivalTotColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3RivalTotColumn), value, dtBIL_005.BII3RivalTotColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3RivalTot(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3RivalTotColumn), dtBIL_005.BII3RivalTotColumn.ColumnName, bolNegative)
    End Function

    Public Property BII3RivalLegge() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3RivalLeggeColumn), dtBIL_005.BII3RivalLeggeColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3RivalLeggeColumn), value, dtBIL_005.BII3RivalLeggeColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3RivalLegge(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3RivalLeggeColumn), dtBIL_005.BII3RivalLeggeColumn.ColumnName, bolNegative)
    End Function

    Public Property BII3RivalEconomica() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3RivalEconomicaColumn), dtBIL_005.BII3RivalEconomicaColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3RivalEconomicaColumn), value, dtBIL_005.BII3RivalEconomicaColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3RivalEconomica(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3RivalEconomicaColumn), dtBIL_005.BII3RivalEconomicaColumn.ColumnName, bolNegative)
    End Function

    ''' <summary>
    ''' This is stored independently of BII3Ammo and BII3UtiFndAmmo; writing either of those
    ''' leaves this value unchanged.
    ''' </summary>
    Public Property BII3AmmoTot() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3AmmoTotColumn), dtBIL_005.BII3AmmoTotColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3AmmoTotColumn), value, dtBIL_005.BII3AmmoTotColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3AmmoTot(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3AmmoTotColumn), dtBIL_005.BII3AmmoTotColumn.ColumnName, bolNegative)
    End Function

    ''' <summary>
    ''' This is stored independently of BII3Sval and BII3UtiFndSval; no accessor here derives one
    ''' from the others.
    ''' </summary>
    Public Property BII3SvalTot() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3SvalTotColumn), dtBIL_005.BII3SvalTotColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII3SvalTotColumn), value, dtBIL_005.BII3SvalTotColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII3SvalTot(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3SvalTotColumn), dtBIL_005.BII3SvalTotColumn.ColumnName, bolNegative)
    End Function

    ''' <summary>
    ''' The BII4 block repeats the BII3 pattern column for column. Any change to how one accessor
    ''' reads or writes should be applied to both blocks so the two groups stay consistent.
    ''' </summary>
    Public Property BII4() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4Column), dtBIL_005.BII4Column.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII4Column), value, dtBIL_005.BII4Column.ColumnName)
      End Set
    End Property

    Public Function get_BII4(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4Column), dtBIL_005.BII4Column.ColumnName, bolNegative)
    End Function

    ''' <summary>
    ''' This has the same Long type and the same GetFieldlong and SetField path as BII4, but it is
    ''' a separate column. Writing BII4 does not change it.
    ''' </summary>
    Public Property Q_BII4() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_BII4Column), dtBIL_005.Q_BII4Column.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.Q_BII4Column), value, dtBIL_005.Q_BII4Column.ColumnName)
      End Set
    End Property

    Public Function get_Q_BII4(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_BII4Column), dtBIL_005.Q_BII4Column.ColumnName, bolNegative)
    End Function

    Public Property BII4Incre() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4IncreColumn), dtBIL_005.BII4IncreColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII4IncreColumn), value, dtBIL_005.BII4IncreColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII4Incre(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4IncreColumn), dtBIL_005.BII4IncreColumn.ColumnName, bolNegative)
    End Function

    Public Property BII4Ricla() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RiclaColumn), dtBIL_005.BII4RiclaColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII4RiclaColumn), value, dtBIL_005.BII4RiclaColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII4Ricla(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RiclaColumn), dtBIL_005.BII4RiclaColumn.ColumnName, bolNegative)
    End Function

    Public Property BII4Decre() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4DecreColumn), dtBIL_005.BII4DecreColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII4DecreColumn), value, dtBIL_005.BII4DecreColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII4Decre(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4DecreColumn), dtBIL_005.BII4DecreColumn.ColumnName, bolNegative)
    End Function

    Public Property BII4Rival() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalColumn), dtBIL_005.BII4RivalColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII4RivalColumn), value, dtBIL_005.BII4RivalColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII4Rival(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalColumn), dtBIL_005.BII4RivalColumn.ColumnName, bolNegative)
    End Function

    Public Property BII4Ammo() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AmmoColumn), dtBIL_005.BII4AmmoColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII4AmmoColumn), value, dtBIL_005.BII4AmmoColumn.ColumnName)
      End Set
    End Property

    Public Function get_BII4Ammo(ByVal bolNegative As Boolean) As Long
      Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AmmoColumn), dtBIL_005.BII4AmmoColumn.ColumnName, bolNegative)
    End Function

    ''' <summary>
    ''' As with every setter here, the value is a Long. Amounts are therefore whole units, and any
    ''' fractional figure must be rounded by the caller before assignment.
    ''' </summary>
    Public Property BII4UtiFndAmmo() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4UtiFndAmmoColumn), dtBIL_005.BII4UtiFndAmmoColumn.ColumnName, False)
      End Get
      Set(value As Long)
        MyBase.SetField(Me(Me.dtBIL_005.BII4UtiFndAmmoColumn), value, dtBIL_005.BII4UtiFndAmmoColumn.ColumnName)
      End Set
    End Property

  End Class

End Class
