Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' This is the plain accessor pair for one figure. Bridator getter is the overload below with
        ''' the sign flag fixed to False, so the two return the same number whenever that flag is
        ''' False.
        ''' </summary>
        Public Property BIII1bDecre() As Long
            Get
                ' The cell goes to GetFieldlong exactly as read from the row. Turning an empty or
                ' DBNull cell into a Long is left to that helper and is not done here.
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bDecreColumn), dtBIL_005.BIII1bDecreColumn.ColumnName, False))
            End Get
            Set
                ' The value reaches SetField as given, with no sign handling on write. A figure
                ' read with bolNegative True and then assigned back is stored in bridator adjusted
                ' form.
                Me.SetField(Me(dtBIL_005.BIII1bDecreColumn), Value, dtBIL_005.BIII1bDecreColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload is allowed because bridator parameter list differs from the plain property. It
        ''' is ReadOnly, so any assignment must go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property BIII1bDecre(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed straight through. This class never changes the sign
                ' itself, so what True does depends only on GetFieldlong.
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bDecreColumn), dtBIL_005.BIII1bDecreColumn.ColumnName, bolNegative))
            End Get
        End Property
        ''' <summary>
        ''' Sval, Rival, Ricla, AltreVar, TotVar, Costo, RivalTot and SvalTot follow the same
        ''' pattern for BIII1b. Each one reads and writes only bridator own column.
        ''' </summary>
        Public Property BIII1bSval() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bSvalColumn), dtBIL_005.BIII1bSvalColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1bSvalColumn), Value, dtBIL_005.BIII1bSvalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1bSval(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bSvalColumn), dtBIL_005.BIII1bSvalColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1bRival() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bRivalColumn), dtBIL_005.BIII1bRivalColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1bRivalColumn), Value, dtBIL_005.BIII1bRivalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1bRival(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bRivalColumn), dtBIL_005.BIII1bRivalColumn.ColumnName, bolNegative))
            End Get
        End Property

        Public Property BIII1bRicla() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bRiclaColumn), dtBIL_005.BIII1bRiclaColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1bRiclaColumn), Value, dtBIL_005.BIII1bRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1bRicla(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bRiclaColumn), dtBIL_005.BIII1bRiclaColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1bAltreVar() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bAltreVarColumn), dtBIL_005.BIII1bAltreVarColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1bAltreVarColumn), Value, dtBIL_005.BIII1bAltreVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1bAltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bAltreVarColumn), dtBIL_005.BIII1bAltreVarColumn.ColumnName, bolNegative))
            End Get
        End Property
        ''' <summary>
        ''' TotVar is stored like any other figure. Setting the individual changes does not update
        ''' it, and setting it leaves them untouched. Nothing here checks that it matches their sum.
        ''' </summary>
        Public Property BIII1bTotVar() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bTotVarColumn), dtBIL_005.BIII1bTotVarColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1bTotVarColumn), Value, dtBIL_005.BIII1bTotVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1bTotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bTotVarColumn), dtBIL_005.BIII1bTotVarColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1bCosto() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bCostoColumn), dtBIL_005.BIII1bCostoColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1bCostoColumn), Value, dtBIL_005.BIII1bCostoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1bCosto(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bCostoColumn), dtBIL_005.BIII1bCostoColumn.ColumnName, bolNegative))
            End Get
        End Property
        ''' <summary>
        ''' RivalTot and SvalTot are kept apart from the period's Rival and Sval columns. Writing
        ''' one of a pair never changes the other.
        ''' </summary>
        Public Property BIII1bRivalTot() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bRivalTotColumn), dtBIL_005.BIII1bRivalTotColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1bRivalTotColumn), Value, dtBIL_005.BIII1bRivalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1bRivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bRivalTotColumn), dtBIL_005.BIII1bRivalTotColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1bSvalTot() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bSvalTotColumn), dtBIL_005.BIII1bSvalTotColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1bSvalTotColumn), Value, dtBIL_005.BIII1bSvalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1bSvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1bSvalTotColumn), dtBIL_005.BIII1bSvalTotColumn.ColumnName, bolNegative))
            End Get
        End Property

        ''' <summary>
        ''' The BIII1c group repeats the BIII1b layout with bridator own columns, plus BIII1c and
        ''' Q_BIII1c. The getter, the overload and the setter of each figure name bridator column
        ''' separately, so a column rename has to be made in all three places.
        ''' </summary>
        Public Property BIII1c() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cColumn), dtBIL_005.BIII1cColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cColumn), Value, dtBIL_005.BIII1cColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1c(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cColumn), dtBIL_005.BIII1cColumn.ColumnName, bolNegative))
            End Get
        End Property
        ''' <summary>
        ''' Q_BIII1c is read and written as a Long like the amounts, so this property cannot hold a
        ''' fractional part.
        ''' </summary>
        Public Property Q_BIII1c() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.Q_BIII1cColumn), dtBIL_005.Q_BIII1cColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.Q_BIII1cColumn), Value, dtBIL_005.Q_BIII1cColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_BIII1c(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.Q_BIII1cColumn), dtBIL_005.Q_BIII1cColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cIncre() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cIncreColumn), dtBIL_005.BIII1cIncreColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cIncreColumn), Value, dtBIL_005.BIII1cIncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cIncre(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cIncreColumn), dtBIL_005.BIII1cIncreColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cDecre() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cDecreColumn), dtBIL_005.BIII1cDecreColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cDecreColumn), Value, dtBIL_005.BIII1cDecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cDecre(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cDecreColumn), dtBIL_005.BIII1cDecreColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cSval() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cSvalColumn), dtBIL_005.BIII1cSvalColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cSvalColumn), Value, dtBIL_005.BIII1cSvalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cSval(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cSvalColumn), dtBIL_005.BIII1cSvalColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cRival() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cRivalColumn), dtBIL_005.BIII1cRivalColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cRivalColumn), Value, dtBIL_005.BIII1cRivalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cRival(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cRivalColumn), dtBIL_005.BIII1cRivalColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cRicla() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cRiclaColumn), dtBIL_005.BIII1cRiclaColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cRiclaColumn), Value, dtBIL_005.BIII1cRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cRicla(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cRiclaColumn), dtBIL_005.BIII1cRiclaColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cAltreVar() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cAltreVarColumn), dtBIL_005.BIII1cAltreVarColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cAltreVarColumn), Value, dtBIL_005.BIII1cAltreVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cAltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cAltreVarColumn), dtBIL_005.BIII1cAltreVarColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cTotVar() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cTotVarColumn), dtBIL_005.BIII1cTotVarColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cTotVarColumn), Value, dtBIL_005.BIII1cTotVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cTotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cTotVarColumn), dtBIL_005.BIII1cTotVarColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cCosto() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cCostoColumn), dtBIL_005.BIII1cCostoColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cCostoColumn), Value, dtBIL_005.BIII1cCostoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cCosto(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cCostoColumn), dtBIL_005.BIII1cCostoColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cRivalTot() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cRivalTotColumn), dtBIL_005.BIII1cRivalTotColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cRivalTotColumn), Value, dtBIL_005.BIII1cRivalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cRivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cRivalTotColumn), dtBIL_005.BIII1cRivalTotColumn.ColumnName, bolNegative))
            End Get
        End Property
        Public Property BIII1cSvalTot() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cSvalTotColumn), dtBIL_005.BIII1cSvalTotColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1cSvalTotColumn), Value, dtBIL_005.BIII1cSvalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII1cSvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1cSvalTotColumn), dtBIL_005.BIII1cSvalTotColumn.ColumnName, bolNegative))
            End Get
        End Property

        ''' <summary>
        ''' BIII1d is declared here with the plain pair only, so this property always reads it with
        ''' the flag False.
        ''' </summary>
        Public Property BIII1d() As Long
            Get
                Return (Me.GetFieldlong(Me(dtBIL_005.BIII1dColumn), dtBIL_005.BIII1dColumn.ColumnName, False))
            End Get
            Set
                Me.SetField(Me(dtBIL_005.BIII1dColumn), Value, dtBIL_005.BIII1dColumn.ColumnName)
            End Set
        End Property


    End Class

End Class
