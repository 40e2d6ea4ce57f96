Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ' Membri di classe

        ' Proprietà di tipo campo

        Public Property BIIIAltreVar() As Long
            Get
                ' Every accessor reaches bridator column through dtBIL_005, which this class never
                ' assigns. It must refer to the owning _BIL_005DataTable before any property
                ' is read or written, or the first access throws a NullReferenceException.
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIIAltreVarColumn), Me.dtBIL_005.BIIIAltreVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Each setter writes only bridator own column. Nothing here recomputes BIIITotVar
                ' or the BTot figures from their parts, so after a change the caller must set
                ' the matching total to keep the row consistent.
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BIIIAltreVarColumn), Value, Me.dtBIL_005.BIIIAltreVarColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload shares the BIIIAltreVar column with the read-write property and is
        ''' picked only by bridator argument count. bolNegative is passed to GetFieldlong unchanged,
        ''' and the plain getter always passes False, so BIIIAltreVar(False) and BIIIAltreVar
        ''' return the same value.
        ''' </summary>
        Public ReadOnly Property BIIIAltreVar(ByVal bolNegative As Boolean) As Long
            Get
                ' This overload is ReadOnly, so every write goes through the parameterless
                ' property. A value read with bolNegative True must not be stored back through
                ' that setter unless the stored value is meant to change.
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIIAltreVarColumn), Me.dtBIL_005.BIIIAltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIIITotVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIITotVarColumn), Me.dtBIL_005.BIIITotVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BIIITotVarColumn), Value, Me.dtBIL_005.BIIITotVarColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Reading BIIITotVar(True) gives the same column as BIIITotVar, with bolNegative
        ''' handed to GetFieldlong. The stored figure itself is not changed by the read.
        ''' </summary>
        Public ReadOnly Property BIIITotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIITotVarColumn), Me.dtBIL_005.BIIITotVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Amounts are Long, so only whole units are held. A fractional amount has to be
        ''' converted to a whole number before it is passed to this setter.
        ''' </summary>
        Public Property BIIICosto() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIICostoColumn), Me.dtBIL_005.BIIICostoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BIIICostoColumn), Value, Me.dtBIL_005.BIIICostoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIICosto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIICostoColumn), Me.dtBIL_005.BIIICostoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIIIRivalTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIIRivalTotColumn), Me.dtBIL_005.BIIIRivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BIIIRivalTotColumn), Value, Me.dtBIL_005.BIIIRivalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIIRivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIIRivalTotColumn), Me.dtBIL_005.BIIIRivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIIISvalTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIISvalTotColumn), Me.dtBIL_005.BIIISvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BIIISvalTotColumn), Value, Me.dtBIL_005.BIIISvalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIISvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIIISvalTotColumn), Me.dtBIL_005.BIIISvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The BTot block from here to BTotAmmoTot repeats the same pattern, one column per
        ''' property: a read-write accessor that always passes False, plus a ReadOnly overload
        ''' that forwards bolNegative.
        ''' </summary>
        Public Property BTotIncre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotIncreColumn), Me.dtBIL_005.BTotIncreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotIncreColumn), Value, Me.dtBIL_005.BTotIncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotIncre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotIncreColumn), Me.dtBIL_005.BTotIncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotDecre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotDecreColumn), Me.dtBIL_005.BTotDecreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotDecreColumn), Value, Me.dtBIL_005.BTotDecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotDecre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotDecreColumn), Me.dtBIL_005.BTotDecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotAmmo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotAmmoColumn), Me.dtBIL_005.BTotAmmoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotAmmoColumn), Value, Me.dtBIL_005.BTotAmmoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotAmmoColumn), Me.dtBIL_005.BTotAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotSval() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotSvalColumn), Me.dtBIL_005.BTotSvalColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotSvalColumn), Value, Me.dtBIL_005.BTotSvalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotSval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotSvalColumn), Me.dtBIL_005.BTotSvalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotRival() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotRivalColumn), Me.dtBIL_005.BTotRivalColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotRivalColumn), Value, Me.dtBIL_005.BTotRivalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotRival(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotRivalColumn), Me.dtBIL_005.BTotRivalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotRicla() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotRiclaColumn), Me.dtBIL_005.BTotRiclaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotRiclaColumn), Value, Me.dtBIL_005.BTotRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotRicla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotRiclaColumn), Me.dtBIL_005.BTotRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotAltreVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotAltreVarColumn), Me.dtBIL_005.BTotAltreVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotAltreVarColumn), Value, Me.dtBIL_005.BTotAltreVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotAltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotAltreVarColumn), Me.dtBIL_005.BTotAltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BTotTotVar is a stored figure, not one computed from BTotIncre, BTotDecre, BTotRicla
        ''' and the other BTot columns. If any of them changes and this is not set again, it
        ''' keeps bridator old amount.
        ''' </summary>
        Public Property BTotTotVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotTotVarColumn), Me.dtBIL_005.BTotTotVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotTotVarColumn), Value, Me.dtBIL_005.BTotTotVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotTotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotTotVarColumn), Me.dtBIL_005.BTotTotVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotCosto() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotCostoColumn), Me.dtBIL_005.BTotCostoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotCostoColumn), Value, Me.dtBIL_005.BTotCostoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotCosto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotCostoColumn), Me.dtBIL_005.BTotCostoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotRivalTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotRivalTotColumn), Me.dtBIL_005.BTotRivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotRivalTotColumn), Value, Me.dtBIL_005.BTotRivalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotRivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotRivalTotColumn), Me.dtBIL_005.BTotRivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotSvalTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotSvalTotColumn), Me.dtBIL_005.BTotSvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotSvalTotColumn), Value, Me.dtBIL_005.BTotSvalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotSvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotSvalTotColumn), Me.dtBIL_005.BTotSvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BTotAmmoTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotAmmoTotColumn), Me.dtBIL_005.BTotAmmoTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BTotAmmoTotColumn), Value, Me.dtBIL_005.BTotAmmoTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BTotAmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BTotAmmoTotColumn), Me.dtBIL_005.BTotAmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The text properties have no bolNegative overload, because GetFieldString takes only
        ''' the cell and the column name. The sign flag applies only to the Long amounts.
        ''' </summary>
        Public Property CommentoMovImmo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_005.CommentoMovImmoColumn), Me.dtBIL_005.CommentoMovImmoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_005.CommentoMovImmoColumn), Value, Me.dtBIL_005.CommentoMovImmoColumn.ColumnName)
            End Set
        End Property

        Public Property CommentoImmo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_005.CommentoImmoColumn), Me.dtBIL_005.CommentoImmoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_005.CommentoImmoColumn), Value, Me.dtBIL_005.CommentoImmoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' IntroBIII2 is the text for the BIII2 group. Bridator amounts, BIII2a, BIII2aVar and
        ''' BIII2aEntro, are separate Long columns, so this text is not tied to them in code.
        ''' </summary>
        Public Property IntroBIII2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_005.IntroBIII2Column), Me.dtBIL_005.IntroBIII2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_005.IntroBIII2Column), Value, Me.dtBIL_005.IntroBIII2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' BIII2a, BIII2aVar and BIII2aEntro each pair a read-write property with a ReadOnly
        ''' signed overload on one column. No relation between the three values is enforced
        ''' here.
        ''' </summary>
        Public Property BIII2a() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aColumn), Me.dtBIL_005.BIII2aColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BIII2aColumn), Value, Me.dtBIL_005.BIII2aColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII2a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aColumn), Me.dtBIL_005.BIII2aColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A change to BIII2a does not update BIII2aVar, and a change to BIII2aVar does not
        ''' update BIII2a. The caller sets each of them.
        ''' </summary>
        Public Property BIII2aVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aVarColumn), Me.dtBIL_005.BIII2aVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BIII2aVarColumn), Value, Me.dtBIL_005.BIII2aVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII2aVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aVarColumn), Me.dtBIL_005.BIII2aVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BIII2aEntro is stored on bridator own with no bound checked against BIII2a. A value
        ''' larger than BIII2a is accepted as it is.
        ''' </summary>
        Public Property BIII2aEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aEntroColumn), Me.dtBIL_005.BIII2aEntroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_005.BIII2aEntroColumn), Value, Me.dtBIL_005.BIII2aEntroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII2aEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aEntroColumn), Me.dtBIL_005.BIII2aEntroColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
