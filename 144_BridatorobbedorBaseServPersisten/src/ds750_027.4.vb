Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' String columns have a single getter and setter. Numeric amount columns come in pairs: a
        ''' read/write property and a read-only overload that takes bolNegative.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me.Item(dt750_027.ChiaveCustomColumn), dt750_027.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(dt750_027.ChiaveCustomColumn), value, dt750_027.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Calculation flag. Only 0, 1 and 2 are written; any other value is refused in the setter.
        ''' </summary>
        Public Property Calc_N() As Int16
            Get
                ' The getter does no range check. A value put into the column without this setter,
                ' for example when the table is filled from storage, is returned as it is.
                Return GetFieldShort(Me.Item(dt750_027.Calc_NColumn), dt750_027.Calc_NColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' This is a substring test on the text "0|1|2", not a list lookup. It holds
                ' because any other Int16 turns into a string that is not a substring of that
                ' text. For example, 12 gives "12" and -1 gives "-1", and both are rejected. If
                ' the list is extended, each value must stay separated from bridator neighbours. With
                ' "0|1|23", the values 2 and 3 would also pass.
                If Not ("0|1|2").Contains(value.ToString) Then
                    ' The warning is a modal message box, so the setter waits until the user
                    ' closes it. The column keeps bridator previous value, and the caller gets no
                    ' exception or return value to show the write was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_N della tabella 750_027", value.ToString))
                Else
                    ' Only reached for 0, 1 or 2.
                    SetField(Me.Item(dt750_027.Calc_NColumn), value, dt750_027.Calc_NColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property ForzaQuadro() As String
            Get
                Return GetFieldString(Me.Item(dt750_027.ForzaQuadroColumn), dt750_027.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(dt750_027.ForzaQuadroColumn), value, dt750_027.ForzaQuadroColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The plain getter is the same read as the overload below, with bolNegative fixed to
        ''' False. If the column or the read call changes, keep both in step.
        ''' </summary>
        Public Property N1DaRJ() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1DaRJColumn), dt750_027.N1DaRJColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1DaRJColumn), value, dt750_027.N1DaRJColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as N1DaRJ. The caller chooses bolNegative; the setter has no such option and
        ''' stores the value as given.
        ''' </summary>
        Public ReadOnly Property N1DaRJ(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1DaRJColumn), dt750_027.N1DaRJColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as N1DaRJ, on bridator own column.
        ''' </summary>
        Public Property N1DaRJ_Ires() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1DaRJ_IresColumn), dt750_027.N1DaRJ_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1DaRJ_IresColumn), value, dt750_027.N1DaRJ_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1DaRJ_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1DaRJ_IresColumn), dt750_027.N1DaRJ_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text column, with no numeric read and no bolNegative overload.
        ''' </summary>
        Public Property N1Perd() As String
            Get
                Return GetFieldString(Me.Item(dt750_027.N1PerdColumn), dt750_027.N1PerdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(dt750_027.N1PerdColumn), value, dt750_027.N1PerdColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' From here on, each Int64 column repeats the N1DaRJ pattern: a read/write property that
        ''' reads with bolNegative = False, followed by a read-only overload that passes the
        ''' caller's flag. When adding a column, add both, and pass the new column's own ColumnName
        ''' in each.
        ''' </summary>
        Public Property N1ReddPerd() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1ReddPerdColumn), dt750_027.N1ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1ReddPerdColumn), value, dt750_027.N1ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1ReddPerdColumn), dt750_027.N1ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N1RitAcc() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1RitAccColumn), dt750_027.N1RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1RitAccColumn), value, dt750_027.N1RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1RitAccColumn), dt750_027.N1RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N1ImpEst() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1ImpEstColumn), dt750_027.N1ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1ImpEstColumn), value, dt750_027.N1ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1ImpEstColumn), dt750_027.N1ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N1Altri() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1AltriColumn), dt750_027.N1AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N1AltriColumn), value, dt750_027.N1AltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N1AltriColumn), dt750_027.N1AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2ReddPerd() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2ReddPerdColumn), dt750_027.N2ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N2ReddPerdColumn), value, dt750_027.N2ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2ReddPerdColumn), dt750_027.N2ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2RitAcc() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2RitAccColumn), dt750_027.N2RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N2RitAccColumn), value, dt750_027.N2RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2RitAccColumn), dt750_027.N2RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2ImpEst() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2ImpEstColumn), dt750_027.N2ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N2ImpEstColumn), value, dt750_027.N2ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2ImpEstColumn), dt750_027.N2ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2Altri() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2AltriColumn), dt750_027.N2AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N2AltriColumn), value, dt750_027.N2AltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N2AltriColumn), dt750_027.N2AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text column like N1Perd, placed after the N2 amounts.
        ''' </summary>
        Public Property N2Perd() As String
            Get
                Return GetFieldString(Me.Item(dt750_027.N2PerdColumn), dt750_027.N2PerdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(dt750_027.N2PerdColumn), value, dt750_027.N2PerdColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Group 3 has income or loss, withholdings and foreign tax, but no Altri column.
        ''' </summary>
        Public Property N3ReddPerd() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3ReddPerdColumn), dt750_027.N3ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N3ReddPerdColumn), value, dt750_027.N3ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3ReddPerdColumn), dt750_027.N3ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N3RitAcc() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3RitAccColumn), dt750_027.N3RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N3RitAccColumn), value, dt750_027.N3RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3RitAccColumn), dt750_027.N3RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N3ImpEst() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3ImpEstColumn), dt750_027.N3ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N3ImpEstColumn), value, dt750_027.N3ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N3ImpEstColumn), dt750_027.N3ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Land income amounts, each with a Bis companion column that has bridator own pair of
        ''' accessors.
        ''' </summary>
        Public Property TerDom() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerDomColumn), dt750_027.TerDomColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.TerDomColumn), value, dt750_027.TerDomColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TerDom(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerDomColumn), dt750_027.TerDomColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TerDomBis() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerDomBisColumn), dt750_027.TerDomBisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.TerDomBisColumn), value, dt750_027.TerDomBisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TerDomBis(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerDomBisColumn), dt750_027.TerDomBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TerAgr() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerAgrColumn), dt750_027.TerAgrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.TerAgrColumn), value, dt750_027.TerAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TerAgr(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerAgrColumn), dt750_027.TerAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TerAgrBis() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerAgrBisColumn), dt750_027.TerAgrBisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.TerAgrBisColumn), value, dt750_027.TerAgrBisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TerAgrBis(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.TerAgrBisColumn), dt750_027.TerAgrBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Group 4 has only withholdings and Altri.
        ''' </summary>
        Public Property N4RitAcc() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N4RitAccColumn), dt750_027.N4RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N4RitAccColumn), value, dt750_027.N4RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N4RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N4RitAccColumn), dt750_027.N4RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N4Altri() As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N4AltriColumn), dt750_027.N4AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(dt750_027.N4AltriColumn), value, dt750_027.N4AltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N4Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me.Item(dt750_027.N4AltriColumn), dt750_027.N4AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
