Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_008Row
        Inherits DataRowBase

        ''' <summary>
        ''' B14Var exists only in this flagged ReadOnly form, so it cannot be assigned through this
        ''' row and every read must choose the flag.
        ''' </summary>
        Public ReadOnly Property B14Var(bolNegative As Boolean) As Long
            Get
                ' On a deleted row, Me.Item throws DeletedRowInaccessibleException before
                ' GetFieldlong is reached. The same applies to every accessor here.
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B14VarColumn), Me.dtBIL_008.B14VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' B is the same as B(False). Keep this getter and the flagged overload on the same column,
        ''' or the two reads will disagree.
        ''' </summary>
        Public Property B() As Long
            Get
                ' This False is what makes the parameterless read match B(False). Changing it
                ' silently changes what plain B returns to all callers.
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.BColumn), Me.dtBIL_008.BColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Only the parameterless form can be assigned, because B(bolNegative) is ReadOnly.
                ' Writing B(True) = x does not compile.
                Me.SetField(Me.Item(Me.dtBIL_008.BColumn), value, Me.dtBIL_008.BColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Overloads are chosen by argument count: B resolves to the read/write property and
        ''' B(flag) to this one. Removing either form breaks callers that use it.
        ''' </summary>
        Public ReadOnly Property B(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.BColumn), Me.dtBIL_008.BColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.BVarColumn), Me.dtBIL_008.BVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.BVarColumn), value, Me.dtBIL_008.BVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BVar(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.BVarColumn), Me.dtBIL_008.BVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text fields go through GetFieldString with no negative flag, so only the amount
        ''' properties honour bolNegative.
        ''' </summary>
        Public Property IntroProvOneriFin() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.IntroProvOneriFinColumn), Me.dtBIL_008.IntroProvOneriFinColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.IntroProvOneriFinColumn), value, Me.dtBIL_008.IntroProvOneriFinColumn.ColumnName)
            End Set
        End Property
        Public Property IntroProvPartecip() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.IntroProvPartecipColumn), Me.dtBIL_008.IntroProvPartecipColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.IntroProvPartecipColumn), value, Me.dtBIL_008.IntroProvPartecipColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flagged and unflagged AlContr read the same cell. Only the bolNegative argument
        ''' differs, so a write through AlContr is seen by both.
        ''' </summary>
        Public Property AlContr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlContrColumn), Me.dtBIL_008.AlContrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.AlContrColumn), value, Me.dtBIL_008.AlContrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AlContr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlContrColumn), Me.dtBIL_008.AlContrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AlColl() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlCollColumn), Me.dtBIL_008.AlCollColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.AlCollColumn), value, Me.dtBIL_008.AlCollColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AlColl(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlCollColumn), Me.dtBIL_008.AlCollColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AlControllanti() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlControllantiColumn), Me.dtBIL_008.AlControllantiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.AlControllantiColumn), value, Me.dtBIL_008.AlControllantiColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AlControllanti(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlControllantiColumn), Me.dtBIL_008.AlControllantiColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AlControllo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlControlloColumn), Me.dtBIL_008.AlControlloColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.AlControlloColumn), value, Me.dtBIL_008.AlControlloColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AlControllo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlControlloColumn), Me.dtBIL_008.AlControlloColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AlAltri() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlAltriColumn), Me.dtBIL_008.AlAltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.AlAltriColumn), value, Me.dtBIL_008.AlAltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AlAltri(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlAltriColumn), Me.dtBIL_008.AlAltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' AlTot is stored in bridator own column. No setter in this row recomputes it when AlContr,
        ''' AlColl, AlControllanti, AlControllo or AlAltri change, so the caller must update it.
        ''' </summary>
        Public Property AlTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlTotColumn), Me.dtBIL_008.AlTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.AlTotColumn), value, Me.dtBIL_008.AlTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AlTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AlTotColumn), Me.dtBIL_008.AlTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CommProvPartecip() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.CommProvPartecipColumn), Me.dtBIL_008.CommProvPartecipColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.CommProvPartecipColumn), value, Me.dtBIL_008.CommProvPartecipColumn.ColumnName)
            End Set
        End Property
        Public Property IntroAltriOneriFin() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.IntroAltriOneriFinColumn), Me.dtBIL_008.IntroAltriOneriFinColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.IntroAltriOneriFinColumn), value, Me.dtBIL_008.IntroAltriOneriFinColumn.ColumnName)
            End Set
        End Property
        Public Property PreObb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.PreObbColumn), Me.dtBIL_008.PreObbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.PreObbColumn), value, Me.dtBIL_008.PreObbColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PreObb(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.PreObbColumn), Me.dtBIL_008.PreObbColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DebBanche() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DebBancheColumn), Me.dtBIL_008.DebBancheColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.DebBancheColumn), value, Me.dtBIL_008.DebBancheColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DebBanche(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DebBancheColumn), Me.dtBIL_008.DebBancheColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Altri() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AltriColumn), Me.dtBIL_008.AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.AltriColumn), value, Me.dtBIL_008.AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Altri(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AltriColumn), Me.dtBIL_008.AltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotOnFin is a separate column that is not derived from PreObb, DebBanche or Altri here.
        ''' Setting a component leaves this total unchanged.
        ''' </summary>
        Public Property TotOnFin() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.TotOnFinColumn), Me.dtBIL_008.TotOnFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.TotOnFinColumn), value, Me.dtBIL_008.TotOnFinColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotOnFin(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.TotOnFinColumn), Me.dtBIL_008.TotOnFinColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CommAltriOneriFin() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.CommAltriOneriFinColumn), Me.dtBIL_008.CommAltriOneriFinColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.CommAltriOneriFinColumn), value, Me.dtBIL_008.CommAltriOneriFinColumn.ColumnName)
            End Set
        End Property
        Public Property CommProvOneriFin() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.CommProvOneriFinColumn), Me.dtBIL_008.CommProvOneriFinColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.CommProvOneriFinColumn), value, Me.dtBIL_008.CommProvOneriFinColumn.ColumnName)
            End Set
        End Property
        Public Property IncTabCommProv() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.IncTabCommProvColumn), Me.dtBIL_008.IncTabCommProvColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.IncTabCommProvColumn), value, Me.dtBIL_008.IncTabCommProvColumn.ColumnName)
            End Set
        End Property
        Public Property IncTabCommOneri() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.IncTabCommOneriColumn), Me.dtBIL_008.IncTabCommOneriColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.IncTabCommOneriColumn), value, Me.dtBIL_008.IncTabCommOneriColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' ProvTot is written only by bridator own setter. Nothing in this row keeps it consistent with
        ''' other amounts.
        ''' </summary>
        Public Property ProvTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.ProvTotColumn), Me.dtBIL_008.ProvTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.ProvTotColumn), value, Me.dtBIL_008.ProvTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ProvTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.ProvTotColumn), Me.dtBIL_008.ProvTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Q_C16d follows the same pair pattern: the parameterless read uses False and only that
        ''' form is writable.
        ''' </summary>
        Public Property Q_C16d() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.Q_C16dColumn), Me.dtBIL_008.Q_C16dColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.Q_C16dColumn), value, Me.dtBIL_008.Q_C16dColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_C16d(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.Q_C16dColumn), Me.dtBIL_008.Q_C16dColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' OneriTot is written only by bridator own setter. Nothing in this row keeps it consistent with
        ''' other amounts.
        ''' </summary>
        Public Property OneriTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.OneriTotColumn), Me.dtBIL_008.OneriTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.OneriTotColumn), value, Me.dtBIL_008.OneriTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property OneriTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.OneriTotColumn), Me.dtBIL_008.OneriTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Q_C17 follows the same pair pattern: the parameterless read uses False and only that
        ''' form is writable.
        ''' </summary>
        Public Property Q_C17() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.Q_C17Column), Me.dtBIL_008.Q_C17Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(Me.dtBIL_008.Q_C17Column), value, Me.dtBIL_008.Q_C17Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_C17(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.Q_C17Column), Me.dtBIL_008.Q_C17Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CommRettificheFin() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.CommRettificheFinColumn), Me.dtBIL_008.CommRettificheFinColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.CommRettificheFinColumn), value, Me.dtBIL_008.CommRettificheFinColumn.ColumnName)
            End Set
        End Property
        Public Property IntroRicaviEcc() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_008.IntroRicaviEccColumn), Me.dtBIL_008.IntroRicaviEccColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dtBIL_008.IntroRicaviEccColumn), value, Me.dtBIL_008.IntroRicaviEccColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
