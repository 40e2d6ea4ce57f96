Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each Long amount comes as a pair: this read/write property and a read-only overload
        ''' taking bolNegative. The parameterless getter is that overload with bolNegative fixed at
        ''' False, so AltriCre_Altro() and AltriCre_Altro(False) return the same value. The setter
        ''' stores the value as given, with no range or sign check, unlike CalcPerd.
        ''' </summary>
        Public Property AltriCre_Altro() As Long
            Get
                ' The cell and the name passed to GetFieldlong both come from the same column
                ' object, so they stay in step if the column is renamed in the table definition.
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_AltroColumn), dt750_027.AltriCre_AltroColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.AltriCre_AltroColumn), value, dt750_027.AltriCre_AltroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' bolNegative is passed to GetFieldlong unchanged; there is no matching setter, so writes
        ''' always go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property AltriCre_Altro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_AltroColumn), dt750_027.AltriCre_AltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AltriCre_Tot() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_TotColumn), dt750_027.AltriCre_TotColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.AltriCre_TotColumn), value, dt750_027.AltriCre_TotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriCre_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_TotColumn), dt750_027.AltriCre_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Riten70() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Riten70Column), dt750_027.Riten70Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.Riten70Column), value, dt750_027.Riten70Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Riten70(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Riten70Column), dt750_027.Riten70Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CreImpAreeSva() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CreImpAreeSvaColumn), dt750_027.CreImpAreeSvaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.CreImpAreeSvaColumn), value, dt750_027.CreImpAreeSvaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CreImpAreeSva(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CreImpAreeSvaColumn), dt750_027.CreImpAreeSvaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RappAgenzia() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaColumn), dt750_027.RappAgenziaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.RappAgenziaColumn), value, dt750_027.RappAgenziaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RappAgenzia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaColumn), dt750_027.RappAgenziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RappAgenziaRit() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaRitColumn), dt750_027.RappAgenziaRitColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.RappAgenziaRitColumn), value, dt750_027.RappAgenziaRitColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RappAgenziaRit(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaRitColumn), dt750_027.RappAgenziaRitColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddRic() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddRicColumn), dt750_027.ReddRicColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddRicColumn), value, dt750_027.ReddRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddRicColumn), dt750_027.ReddRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSosDedEx() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ImpSosDedExColumn), dt750_027.ImpSosDedExColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ImpSosDedExColumn), value, dt750_027.ImpSosDedExColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSosDedEx(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ImpSosDedExColumn), dt750_027.ImpSosDedExColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RitAccColumn), dt750_027.RitAccColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.RitAccColumn), value, dt750_027.RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RitAccColumn), dt750_027.RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotReddEsZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddEsZFUColumn), dt750_027.TotReddEsZFUColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.TotReddEsZFUColumn), value, dt750_027.TotReddEsZFUColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotReddEsZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddEsZFUColumn), dt750_027.TotReddEsZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotReddZES() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddZESColumn), dt750_027.TotReddZESColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.TotReddZESColumn), value, dt750_027.TotReddZESColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotReddZES(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddZESColumn), dt750_027.TotReddZESColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ProvNolImbar() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ProvNolImbarColumn), dt750_027.ProvNolImbarColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ProvNolImbarColumn), value, dt750_027.ProvNolImbarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProvNolImbar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ProvNolImbarColumn), dt750_027.ProvNolImbarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property UtiliSocSem() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemColumn), dt750_027.UtiliSocSemColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.UtiliSocSemColumn), value, dt750_027.UtiliSocSemColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtiliSocSem(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemColumn), dt750_027.UtiliSocSemColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property UtiliSocSemDiCuiDed() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemDiCuiDedColumn), dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.UtiliSocSemDiCuiDedColumn), value, dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtiliSocSemDiCuiDed(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemDiCuiDedColumn), dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddDomColumn), dt750_027.ReddDomColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddDomColumn), value, dt750_027.ReddDomColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddDom(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddDomColumn), dt750_027.ReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddAgrColumn), dt750_027.ReddAgrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddAgrColumn), value, dt750_027.ReddAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddAgrColumn), dt750_027.ReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property MaggReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddDomColumn), dt750_027.MaggReddDomColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.MaggReddDomColumn), value, dt750_027.MaggReddDomColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MaggReddDom(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddDomColumn), dt750_027.MaggReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property MaggReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddAgrColumn), dt750_027.MaggReddAgrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.MaggReddAgrColumn), value, dt750_027.MaggReddAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MaggReddAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddAgrColumn), dt750_027.MaggReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CapitSoc() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CapitSocColumn), dt750_027.CapitSocColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.CapitSocColumn), value, dt750_027.CapitSocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CapitSoc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CapitSocColumn), dt750_027.CapitSocColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The only Short field in this row and the only setter that checks bridator input before
        ''' storing it.
        ''' </summary>
        Public Property CalcPerd() As Short
            Get
                ' The flag is read through GetFieldShort, which takes no bolNegative argument, so
                ' CalcPerd has no read-only overload like the Long amounts.
                Return Me.GetFieldShort(Me(dt750_027.CalcPerdColumn), dt750_027.CalcPerdColumn.ColumnName)
            End Get
            Set(value As Short)
                ' This is a substring search on the value's text, not a list lookup. A Short
                ' renders only as digits with an optional leading minus and never contains "|", so
                ' only 0 and 1 match inside "0|1", while 2, 10 or -1 fail. Adding an allowed code
                ' means extending this string, and a multi-digit code would also let bridator separate
                ' digits through: "0|1|12" would accept 2.
                If Not "0|1".Contains(value.ToString) Then
                    ' MsgBox is modal, so the assignment does not complete until the user closes
                    ' the dialog. The text cites the column and table by name.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CalcPerd della tabella 750_027", value.ToString))
                    ' A rejected value leaves the stored field unchanged and raises no exception,
                    ' so the caller sees a normal assignment; only reading CalcPerd back shows
                    ' that nothing was written.
                    Return
                End If
                ' Reached only for 0 or 1.
                Me.SetField(Me(dt750_027.CalcPerdColumn), value, dt750_027.CalcPerdColumn.ColumnName)
            End Set
        End Property
        Public Property ReddPerdOrd() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdOrdColumn), dt750_027.ReddPerdOrdColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddPerdOrdColumn), value, dt750_027.ReddPerdOrdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddPerdOrd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdOrdColumn), dt750_027.ReddPerdOrdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddPerdSempl() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdSemplColumn), dt750_027.ReddPerdSemplColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.ReddPerdSemplColumn), value, dt750_027.ReddPerdSemplColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddPerdSempl(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdSemplColumn), dt750_027.ReddPerdSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' LavAut is the one Long amount here without a bolNegative overload, so there is no
        ''' LavAut(bolNegative) form to call.
        ''' </summary>
        Public Property LavAut() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.LavAutColumn), dt750_027.LavAutColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(dt750_027.LavAutColumn), value, dt750_027.LavAutColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
