Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each numeric field comes as a pair. The read/write property's getter always passes False
        ''' as the sign flag, and a read-only overload forwards the caller's flag. So reading
        ''' BIII3TotVar is the same as reading BIII3TotVar(False).
        ''' </summary>
        Public Property BIII3TotVar() As Long
            Get
                ' The current cell value and the column name are passed separately. The name is
                ' the only text that tells GetFieldlong which field it is converting.
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII3TotVarColumn), Me.dtBIL_005.BIII3TotVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes take no sign flag, and the Long goes to SetField exactly as the caller
                ' supplies it. If a value read with the flag set to True comes back changed,
                ' writing that value back here stores the changed figure.
                Me.SetField(Me.Item(Me.dtBIL_005.BIII3TotVarColumn), value, Me.dtBIL_005.BIII3TotVarColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag is only passed on reads; this overload has no setter, so every write goes
        ''' through the parameterless property above.
        ''' </summary>
        Public ReadOnly Property BIII3TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII3TotVarColumn), Me.dtBIL_005.BIII3TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pairing as BIII3TotVar: the parameterless getter is fixed to False, and only the
        ''' overload lets the caller choose the sign handling.
        ''' </summary>
        Public Property BIII3Costo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII3CostoColumn), Me.dtBIL_005.BIII3CostoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII3CostoColumn), value, Me.dtBIL_005.BIII3CostoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII3Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII3CostoColumn), Me.dtBIL_005.BIII3CostoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII3RivalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII3RivalTotColumn), Me.dtBIL_005.BIII3RivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII3RivalTotColumn), value, Me.dtBIL_005.BIII3RivalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII3RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII3RivalTotColumn), Me.dtBIL_005.BIII3RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII3SvalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII3SvalTotColumn), Me.dtBIL_005.BIII3SvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII3SvalTotColumn), value, Me.dtBIL_005.BIII3SvalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII3SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII3SvalTotColumn), Me.dtBIL_005.BIII3SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property


        ' Sezione BIII4
        Public Property BIII4() As Long
            Get
                ' The section's main figure follows the same pattern as the BIII3 fields. Calling
                ' BIII4 without arguments selects this property, not the flagged overload.
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4Column), Me.dtBIL_005.BIII4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4Column), value, Me.dtBIL_005.BIII4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4Column), Me.dtBIL_005.BIII4Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Q_BIII4 is a separate column from BIII4. Reading or writing one never touches the other.
        ''' </summary>
        Public Property Q_BIII4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BIII4Column), Me.dtBIL_005.Q_BIII4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.Q_BIII4Column), value, Me.dtBIL_005.Q_BIII4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_BIII4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BIII4Column), Me.dtBIL_005.Q_BIII4Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The BIII4 movement fields below (increases, decreases, write-downs, revaluations,
        ''' reclassifications, other changes) each map to their own column. Nothing here adds them
        ''' into BIII4TotVar, so that total holds only what was last written to it.
        ''' </summary>
        Public Property BIII4Incre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4IncreColumn), Me.dtBIL_005.BIII4IncreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4IncreColumn), value, Me.dtBIL_005.BIII4IncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4IncreColumn), Me.dtBIL_005.BIII4IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII4Decre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4DecreColumn), Me.dtBIL_005.BIII4DecreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4DecreColumn), value, Me.dtBIL_005.BIII4DecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4DecreColumn), Me.dtBIL_005.BIII4DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII4Sval() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4SvalColumn), Me.dtBIL_005.BIII4SvalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4SvalColumn), value, Me.dtBIL_005.BIII4SvalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4SvalColumn), Me.dtBIL_005.BIII4SvalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII4Rival() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4RivalColumn), Me.dtBIL_005.BIII4RivalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4RivalColumn), value, Me.dtBIL_005.BIII4RivalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4RivalColumn), Me.dtBIL_005.BIII4RivalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII4Ricla() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4RiclaColumn), Me.dtBIL_005.BIII4RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4RiclaColumn), value, Me.dtBIL_005.BIII4RiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4RiclaColumn), Me.dtBIL_005.BIII4RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII4AltreVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4AltreVarColumn), Me.dtBIL_005.BIII4AltreVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4AltreVarColumn), value, Me.dtBIL_005.BIII4AltreVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4AltreVarColumn), Me.dtBIL_005.BIII4AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is stored, not derived. For example, writing 100 to BIII4Incre and 30 to
        ''' BIII4Decre leaves BIII4TotVar unchanged unless it is set explicitly.
        ''' </summary>
        Public Property BIII4TotVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4TotVarColumn), Me.dtBIL_005.BIII4TotVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4TotVarColumn), value, Me.dtBIL_005.BIII4TotVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4TotVarColumn), Me.dtBIL_005.BIII4TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII4Costo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4CostoColumn), Me.dtBIL_005.BIII4CostoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4CostoColumn), value, Me.dtBIL_005.BIII4CostoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4CostoColumn), Me.dtBIL_005.BIII4CostoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII4RivalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4RivalTotColumn), Me.dtBIL_005.BIII4RivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4RivalTotColumn), value, Me.dtBIL_005.BIII4RivalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4RivalTotColumn), Me.dtBIL_005.BIII4RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII4SvalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4SvalTotColumn), Me.dtBIL_005.BIII4SvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIII4SvalTotColumn), value, Me.dtBIL_005.BIII4SvalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIII4SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIII4SvalTotColumn), Me.dtBIL_005.BIII4SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ' CommentoBIII
        Public Property CommentoBIII() As String
            Get
                ' The comment is read through GetFieldString, which takes no sign flag, so this
                ' field has only one accessor and no overload.
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.CommentoBIIIColumn), Me.dtBIL_005.CommentoBIIIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The string goes to SetField as given. Nothing or an empty string is passed on
                ' unchanged, and no length check is made here.
                Me.SetField(Me.Item(Me.dtBIL_005.CommentoBIIIColumn), value, Me.dtBIL_005.CommentoBIIIColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The BIII fields without a numeric suffix use their own columns, separate from the BIII3
        ''' and BIII4 ones. A write to BIII4Incre leaves BIIIIncre as it was, and the reverse also
        ''' holds.
        ''' </summary>
        Public Property BIIIIncre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIIIncreColumn), Me.dtBIL_005.BIIIIncreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIIIIncreColumn), value, Me.dtBIL_005.BIIIIncreColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' As elsewhere, BIIIIncre(False) returns the same result as the parameterless BIIIIncre.
        ''' </summary>
        Public ReadOnly Property BIIIIncre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIIIncreColumn), Me.dtBIL_005.BIIIIncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIIIDecre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIIDecreColumn), Me.dtBIL_005.BIIIDecreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIIIDecreColumn), value, Me.dtBIL_005.BIIIDecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIIDecre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIIDecreColumn), Me.dtBIL_005.BIIIDecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIIISval() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIISvalColumn), Me.dtBIL_005.BIIISvalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIIISvalColumn), value, Me.dtBIL_005.BIIISvalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIISval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIISvalColumn), Me.dtBIL_005.BIIISvalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIIIRival() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIIRivalColumn), Me.dtBIL_005.BIIIRivalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIIIRivalColumn), value, Me.dtBIL_005.BIIIRivalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIIRival(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIIRivalColumn), Me.dtBIL_005.BIIIRivalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIIIRicla() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIIRiclaColumn), Me.dtBIL_005.BIIIRiclaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_005.BIIIRiclaColumn), value, Me.dtBIL_005.BIIIRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIIRicla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIIRiclaColumn), Me.dtBIL_005.BIIIRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property


    End Class 'End _BIL_005Row





End Class
