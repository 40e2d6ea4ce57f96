Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase


    Partial Public Class _750_027Row
        Inherits DataRowBase

        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.ChiaveCustomColumn), Me.dt750_027.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_027.ChiaveCustomColumn), value, Me.dt750_027.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Riporto della Rettifica da determinarsi, se positiva (ATTENZIONE ad ausilio per IRES).
        ''' </summary>
        Public Property Calc_N() As Int16
            Get
                ' The 0 to 2 check is done only in the setter. This getter returns whatever the
                ' column holds, including values written straight to the underlying DataRow.
                Return CType(GetFieldShort(Me.Item(Me.dt750_027.Calc_NColumn), Me.dt750_027.Calc_NColumn.ColumnName), Int16)
            End Get
            Set(ByVal value As Int16)
                ' The value is checked as text against "0|1|2". The bars mean no number with two
                ' or more digits can match, so only 0, 1 and 2 get through. For example, 12
                ' becomes "12", which is not part of that text, and -1 becomes "-1", which is not
                ' either. The message names the combo bound to this column, so the combo's items
                ' and this list have to change together.
                If Not "0|1|2".Contains(value.ToString) Then
                    ' A rejected value is reported with a modal message box, not an exception. Any
                    ' caller of this setter therefore needs an interactive session where the box
                    ' can be shown and dismissed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_N della tabella 750_027", value.ToString))
                    ' Leaving here skips SetField, so the row keeps bridator previous value. The caller
                    ' gets no exception and no return flag. Code that must know whether the write
                    ' took effect has to read Calc_N again afterwards.
                    Exit Property
                End If
                SetField(Me.Item(Me.dt750_027.Calc_NColumn), value, Me.dt750_027.Calc_NColumn.ColumnName)
            End Set
        End Property
        Public Property ForzaQuadro() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.ForzaQuadroColumn), Me.dt750_027.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_027.ForzaQuadroColumn), value, Me.dt750_027.ForzaQuadroColumn.ColumnName)
            End Set
        End Property
        Public Property N1DaRJ() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1DaRJColumn), Me.dt750_027.N1DaRJColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                ' Apart from the Calc_N setter, which checks for 0, 1 or 2, none of the setters
                ' shown here checks range or sign before calling SetField. Any limit on these
                ' amounts has to be applied by the caller.
                SetField(Me.Item(Me.dt750_027.N1DaRJColumn), value, Me.dt750_027.N1DaRJColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the read-only twin of N1DaRJ. The plain getter is the same read with bolNegative
        ''' set to False, and this overload only passes the caller's flag on to GetFieldlong. The
        ''' same pair pattern is used for every Int64 field below. Writes always go through the
        ''' parameterless property, since the flagged overloads have no setter.
        ''' </summary>
        Public ReadOnly Property N1DaRJ(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1DaRJColumn), Me.dt750_027.N1DaRJColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is kept in bridator own column alongside N1DaRJ. Writing one of the two never changes
        ''' the other, so code that fills both has to set each one.
        ''' </summary>
        Public Property N1DaRJ_Ires() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1DaRJ_IresColumn), Me.dt750_027.N1DaRJ_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1DaRJ_IresColumn), value, Me.dt750_027.N1DaRJ_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1DaRJ_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1DaRJ_IresColumn), Me.dt750_027.N1DaRJ_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Perd fields are held as text and read with GetFieldString. The amount fields next to
        ''' them are Int64 and read with GetFieldlong.
        ''' </summary>
        Public Property N1Perd() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N1PerdColumn), Me.dt750_027.N1PerdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_027.N1PerdColumn), value, Me.dt750_027.N1PerdColumn.ColumnName)
            End Set
        End Property
        Public Property N1ReddPerd() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1ReddPerdColumn), Me.dt750_027.N1ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1ReddPerdColumn), value, Me.dt750_027.N1ReddPerdColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1ReddPerdColumn), Me.dt750_027.N1ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N1RitAcc() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1RitAccColumn), Me.dt750_027.N1RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1RitAccColumn), value, Me.dt750_027.N1RitAccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1RitAccColumn), Me.dt750_027.N1RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N1ImpEst() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1ImpEstColumn), Me.dt750_027.N1ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1ImpEstColumn), value, Me.dt750_027.N1ImpEstColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1ImpEstColumn), Me.dt750_027.N1ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N1Altri() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1AltriColumn), Me.dt750_027.N1AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1AltriColumn), value, Me.dt750_027.N1AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1AltriColumn), Me.dt750_027.N1AltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2ReddPerd() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2ReddPerdColumn), Me.dt750_027.N2ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N2ReddPerdColumn), value, Me.dt750_027.N2ReddPerdColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N2ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2ReddPerdColumn), Me.dt750_027.N2ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2RitAcc() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2RitAccColumn), Me.dt750_027.N2RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N2RitAccColumn), value, Me.dt750_027.N2RitAccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N2RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2RitAccColumn), Me.dt750_027.N2RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2ImpEst() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2ImpEstColumn), Me.dt750_027.N2ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N2ImpEstColumn), value, Me.dt750_027.N2ImpEstColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N2ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2ImpEstColumn), Me.dt750_027.N2ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2Altri() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2AltriColumn), Me.dt750_027.N2AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N2AltriColumn), value, Me.dt750_027.N2AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N2Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2AltriColumn), Me.dt750_027.N2AltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2Perd() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N2PerdColumn), Me.dt750_027.N2PerdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_027.N2PerdColumn), value, Me.dt750_027.N2PerdColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The third group has only ReddPerd, RitAcc and ImpEst, with no Altri or Perd field. Code
        ''' that loops over the groups cannot assume the same set of properties in each one.
        ''' </summary>
        Public Property N3ReddPerd() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3ReddPerdColumn), Me.dt750_027.N3ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N3ReddPerdColumn), value, Me.dt750_027.N3ReddPerdColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N3ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3ReddPerdColumn), Me.dt750_027.N3ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N3RitAcc() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3RitAccColumn), Me.dt750_027.N3RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N3RitAccColumn), value, Me.dt750_027.N3RitAccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N3RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3RitAccColumn), Me.dt750_027.N3RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N3ImpEst() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3ImpEstColumn), Me.dt750_027.N3ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N3ImpEstColumn), value, Me.dt750_027.N3ImpEstColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N3ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3ImpEstColumn), Me.dt750_027.N3ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The four land fields are plain Int64 pairs with no group number. The Bis columns are
        ''' separate from TerDom and TerAgr, and writing one never changes bridator partner.
        ''' </summary>
        Public Property TerDom() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerDomColumn), Me.dt750_027.TerDomColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.TerDomColumn), value, Me.dt750_027.TerDomColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TerDom(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerDomColumn), Me.dt750_027.TerDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TerDomBis() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerDomBisColumn), Me.dt750_027.TerDomBisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.TerDomBisColumn), value, Me.dt750_027.TerDomBisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TerDomBis(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerDomBisColumn), Me.dt750_027.TerDomBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TerAgr() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerAgrColumn), Me.dt750_027.TerAgrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.TerAgrColumn), value, Me.dt750_027.TerAgrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TerAgr(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerAgrColumn), Me.dt750_027.TerAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TerAgrBis() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerAgrBisColumn), Me.dt750_027.TerAgrBisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.TerAgrBisColumn), value, Me.dt750_027.TerAgrBisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TerAgrBis(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerAgrBisColumn), Me.dt750_027.TerAgrBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The fourth group has only RitAcc and Altri. It has no ReddPerd, ImpEst or Perd field.
        ''' </summary>
        Public Property N4RitAcc() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N4RitAccColumn), Me.dt750_027.N4RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N4RitAccColumn), value, Me.dt750_027.N4RitAccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N4RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N4RitAccColumn), Me.dt750_027.N4RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N4Altri() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N4AltriColumn), Me.dt750_027.N4AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N4AltriColumn), value, Me.dt750_027.N4AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N4Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N4AltriColumn), Me.dt750_027.N4AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class


End Class
