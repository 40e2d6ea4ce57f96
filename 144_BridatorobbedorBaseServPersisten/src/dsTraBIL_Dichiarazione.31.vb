Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This passes the caller's flag straight through to GetFieldlong and has no setter, so
        ''' writes to this column cannot go through this overload.
        ''' </summary>
        Public ReadOnly Property BII1SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII1SvalTotColumn), dtBIL_005.BII1SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Each field in this class has two accessors: a parameterless read/write property and
        ''' a read-only overload that takes bolNegative. The parameterless getter always passes
        ''' False, so BII2 and BII2(False) return the same value.
        ''' </summary>
        Public Property BII2() As Long
            Get
                ' The column object and bridator ColumnName both come from the same column
                ' property, so the two arguments always name the same column. Keep them paired
                ' if the column reference is ever changed.
                Return GetFieldlong(Me(dtBIL_005.BII2Column), dtBIL_005.BII2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes go through SetField with the value exactly as given. No setter takes
                ' bolNegative, so any sign handling happens only when the value is read back.
                SetField(Me(dtBIL_005.BII2Column), value, dtBIL_005.BII2Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This overload differs only by bridator parameter list. A call written with no argument
        ''' binds to the read/write form, and a call with a Boolean binds here and is read-only.
        ''' </summary>
        Public ReadOnly Property BII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2Column), dtBIL_005.BII2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Q_BII2 reads and writes Q_BII2Column, a column of bridator own, so it stays independent
        ''' of BII2 even though the names are alike.
        ''' </summary>
        Public Property Q_BII2() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BII2Column), dtBIL_005.Q_BII2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.Q_BII2Column), value, dtBIL_005.Q_BII2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property Q_BII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BII2Column), dtBIL_005.Q_BII2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The values are Long, so only whole numbers can be stored through these properties.
        ''' </summary>
        Public Property BII2Incre() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2IncreColumn), dtBIL_005.BII2IncreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2IncreColumn), value, dtBIL_005.BII2IncreColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2IncreColumn), dtBIL_005.BII2IncreColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2Ricla() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RiclaColumn), dtBIL_005.BII2RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2RiclaColumn), value, dtBIL_005.BII2RiclaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RiclaColumn), dtBIL_005.BII2RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2Decre() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2DecreColumn), dtBIL_005.BII2DecreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2DecreColumn), value, dtBIL_005.BII2DecreColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2DecreColumn), dtBIL_005.BII2DecreColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2Rival() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RivalColumn), dtBIL_005.BII2RivalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2RivalColumn), value, dtBIL_005.BII2RivalColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RivalColumn), dtBIL_005.BII2RivalColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2Ammo() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2AmmoColumn), dtBIL_005.BII2AmmoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2AmmoColumn), value, dtBIL_005.BII2AmmoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2AmmoColumn), dtBIL_005.BII2AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2UtiFndAmmo() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2UtiFndAmmoColumn), dtBIL_005.BII2UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2UtiFndAmmoColumn), value, dtBIL_005.BII2UtiFndAmmoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2UtiFndAmmoColumn), dtBIL_005.BII2UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2UtiFndSval() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2UtiFndSvalColumn), dtBIL_005.BII2UtiFndSvalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2UtiFndSvalColumn), value, dtBIL_005.BII2UtiFndSvalColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2UtiFndSvalColumn), dtBIL_005.BII2UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2Sval() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2SvalColumn), dtBIL_005.BII2SvalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2SvalColumn), value, dtBIL_005.BII2SvalColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2SvalColumn), dtBIL_005.BII2SvalColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2AltreVar() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2AltreVarColumn), dtBIL_005.BII2AltreVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2AltreVarColumn), value, dtBIL_005.BII2AltreVarColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2AltreVarColumn), dtBIL_005.BII2AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' BII2TotVar is a stored column like the others. No accessor in this class derives it
        ''' from the other BII2 fields.
        ''' </summary>
        Public Property BII2TotVar() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2TotVarColumn), dtBIL_005.BII2TotVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2TotVarColumn), value, dtBIL_005.BII2TotVarColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2TotVarColumn), dtBIL_005.BII2TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2Costo() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2CostoColumn), dtBIL_005.BII2CostoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2CostoColumn), value, dtBIL_005.BII2CostoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2CostoColumn), dtBIL_005.BII2CostoColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' BII2RivalTot, BII2AmmoTot and BII2SvalTot are also stored values. Their setters
        ''' write only their own columns and never sum the related BII2 fields.
        ''' </summary>
        Public Property BII2RivalTot() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RivalTotColumn), dtBIL_005.BII2RivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2RivalTotColumn), value, dtBIL_005.BII2RivalTotColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RivalTotColumn), dtBIL_005.BII2RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2RivalLegge() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RivalLeggeColumn), dtBIL_005.BII2RivalLeggeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2RivalLeggeColumn), value, dtBIL_005.BII2RivalLeggeColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RivalLeggeColumn), dtBIL_005.BII2RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2RivalEconomica() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RivalEconomicaColumn), dtBIL_005.BII2RivalEconomicaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2RivalEconomicaColumn), value, dtBIL_005.BII2RivalEconomicaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2RivalEconomicaColumn), dtBIL_005.BII2RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The getter passes False here as everywhere else, so BII2AmmoTot returns the value
        ''' without the sign handling that the flagged overload can request.
        ''' </summary>
        Public Property BII2AmmoTot() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2AmmoTotColumn), dtBIL_005.BII2AmmoTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2AmmoTotColumn), value, dtBIL_005.BII2AmmoTotColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2AmmoTotColumn), dtBIL_005.BII2AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII2SvalTot() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2SvalTotColumn), dtBIL_005.BII2SvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII2SvalTotColumn), value, dtBIL_005.BII2SvalTotColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII2SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII2SvalTotColumn), dtBIL_005.BII2SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The BII3 group repeats the BII2 layout against the BII3 columns. Keeping each
        ''' read/write property next to bridator flagged overload makes any mismatch in column names
        ''' easy to spot.
        ''' </summary>
        Public Property BII3() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII3Column), dtBIL_005.BII3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII3Column), value, dtBIL_005.BII3Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII3Column), dtBIL_005.BII3Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Q_BII3 follows the same pairing as Q_BII2 and maps only to Q_BII3Column.
        ''' </summary>
        Public Property Q_BII3() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BII3Column), dtBIL_005.Q_BII3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.Q_BII3Column), value, dtBIL_005.Q_BII3Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property Q_BII3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BII3Column), dtBIL_005.Q_BII3Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII3Incre() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII3IncreColumn), dtBIL_005.BII3IncreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII3IncreColumn), value, dtBIL_005.BII3IncreColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property BII3Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII3IncreColumn), dtBIL_005.BII3IncreColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property BII3Ricla() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII3RiclaColumn), dtBIL_005.BII3RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_005.BII3RiclaColumn), value, dtBIL_005.BII3RiclaColumn.ColumnName)
            End Set
        End Property


    End Class
End Class
