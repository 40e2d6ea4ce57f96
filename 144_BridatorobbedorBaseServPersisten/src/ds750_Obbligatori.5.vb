Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Every amount below follows the same pattern. A parameterless property reads and writes
        ''' the column, and a read-only overload taking bolNegative reads the same column.
        ''' </summary>
        Public Property AltriCre_Altro() As Long
            Get
                ' The parameterless getter always passes False, so a sign-handled read of this
                ' field is only available through AltriCre_Altro(True).
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_AltroColumn), dt750_027.AltriCre_AltroColumn.ColumnName, False)
            End Get
            Set(value As Long)
                ' The setter takes no sign flag, so whatever handling bolNegative applies on read
                ' has no counterpart on write.
                Me.SetField(Of Long)(Me(dt750_027.AltriCre_AltroColumn), value, dt750_027.AltriCre_AltroColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload is read-only. The only difference from the plain getter is the flag
        ''' forwarded to GetFieldlong. A value read here can only be written back through the
        ''' parameterless property.
        ''' </summary>
        Public ReadOnly Property AltriCre_Altro(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_AltroColumn), dt750_027.AltriCre_AltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriCre_Tot() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_TotColumn), dt750_027.AltriCre_TotColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.AltriCre_TotColumn), value, dt750_027.AltriCre_TotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriCre_Tot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_TotColumn), dt750_027.AltriCre_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Riten70() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Riten70Column), dt750_027.Riten70Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.Riten70Column), value, dt750_027.Riten70Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Riten70(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Riten70Column), dt750_027.Riten70Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImpAreeSva() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CreImpAreeSvaColumn), dt750_027.CreImpAreeSvaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.CreImpAreeSvaColumn), value, dt750_027.CreImpAreeSvaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImpAreeSva(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CreImpAreeSvaColumn), dt750_027.CreImpAreeSvaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RappAgenzia() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaColumn), dt750_027.RappAgenziaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.RappAgenziaColumn), value, dt750_027.RappAgenziaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RappAgenzia(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaColumn), dt750_027.RappAgenziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RappAgenziaRit() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaRitColumn), dt750_027.RappAgenziaRitColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.RappAgenziaRitColumn), value, dt750_027.RappAgenziaRitColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RappAgenziaRit(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaRitColumn), dt750_027.RappAgenziaRitColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddRic() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddRicColumn), dt750_027.ReddRicColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddRicColumn), value, dt750_027.ReddRicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddRic(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddRicColumn), dt750_027.ReddRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSosDedEx() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ImpSosDedExColumn), dt750_027.ImpSosDedExColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ImpSosDedExColumn), value, dt750_027.ImpSosDedExColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedEx(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ImpSosDedExColumn), dt750_027.ImpSosDedExColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RitAccColumn), dt750_027.RitAccColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.RitAccColumn), value, dt750_027.RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RitAcc(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RitAccColumn), dt750_027.RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotReddEsZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddEsZFUColumn), dt750_027.TotReddEsZFUColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.TotReddEsZFUColumn), value, dt750_027.TotReddEsZFUColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotReddEsZFU(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddEsZFUColumn), dt750_027.TotReddEsZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotReddZES() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddZESColumn), dt750_027.TotReddZESColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.TotReddZESColumn), value, dt750_027.TotReddZESColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotReddZES(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddZESColumn), dt750_027.TotReddZESColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbar() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ProvNolImbarColumn), dt750_027.ProvNolImbarColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ProvNolImbarColumn), value, dt750_027.ProvNolImbarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbar(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ProvNolImbarColumn), dt750_027.ProvNolImbarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiliSocSem() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemColumn), dt750_027.UtiliSocSemColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.UtiliSocSemColumn), value, dt750_027.UtiliSocSemColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiliSocSem(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemColumn), dt750_027.UtiliSocSemColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiliSocSemDiCuiDed() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemDiCuiDedColumn), dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.UtiliSocSemDiCuiDedColumn), value, dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiliSocSemDiCuiDed(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemDiCuiDedColumn), dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddDomColumn), dt750_027.ReddDomColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddDomColumn), value, dt750_027.ReddDomColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddDom(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddDomColumn), dt750_027.ReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddAgrColumn), dt750_027.ReddAgrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddAgrColumn), value, dt750_027.ReddAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddAgr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddAgrColumn), dt750_027.ReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddDomColumn), dt750_027.MaggReddDomColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.MaggReddDomColumn), value, dt750_027.MaggReddDomColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggReddDom(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddDomColumn), dt750_027.MaggReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddAgrColumn), dt750_027.MaggReddAgrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.MaggReddAgrColumn), value, dt750_027.MaggReddAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggReddAgr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddAgrColumn), dt750_027.MaggReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CapitSoc() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CapitSocColumn), dt750_027.CapitSocColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.CapitSocColumn), value, dt750_027.CapitSocColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CapitSoc(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CapitSocColumn), dt750_027.CapitSocColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' CalcPerd is the one flag field in this section. It is read with GetFieldShort, which
        ''' takes no sign flag, so unlike the amounts it has no bolNegative overload.
        ''' </summary>
        Public Property CalcPerd() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_027.CalcPerdColumn), dt750_027.CalcPerdColumn.ColumnName)
            End Get
            Set(value As Short)
                ' The check is a substring search in the text "0|1", not a lookup in a list. A
                ' Short's ToString gives only digits and an optional minus sign, so the only
                ' strings it can find are "0" and "1", and 2, 10 and -1 all fail. If another code
                ' is ever added by extending the text, every substring of that code is admitted as
                ' well. For example, "0|1|12" would also accept 2.
                If ("0|1".Contains(value.ToString) = False) Then
                    ' A rejected value only shows a message box. The column keeps bridator previous
                    ' value and no exception reaches the caller, so code that sets CalcPerd cannot
                    ' tell the write was refused except by reading the property back. MsgBox is
                    ' modal, so the set call does not return until the user closes the dialog.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CalcPerd della tabella 750_027", value.ToString))
                Else
                    ' This branch is the only place CalcPerd is written, so 0 and 1 are the only
                    ' values this setter ever stores.
                    Me.SetField(Of Short)(Me(dt750_027.CalcPerdColumn), value, dt750_027.CalcPerdColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property ReddPerdOrd() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdOrdColumn), dt750_027.ReddPerdOrdColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddPerdOrdColumn), value, dt750_027.ReddPerdOrdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddPerdOrd(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdOrdColumn), dt750_027.ReddPerdOrdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddPerdSempl() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdSemplColumn), dt750_027.ReddPerdSemplColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddPerdSemplColumn), value, dt750_027.ReddPerdSemplColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddPerdSempl(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdSemplColumn), dt750_027.ReddPerdSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' LavAut is the last amount in the section and the only one with no bolNegative overload,
        ''' so bridator getter always reads with the flag set to False.
        ''' </summary>
        Public Property LavAut() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.LavAutColumn), dt750_027.LavAutColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.LavAutColumn), value, dt750_027.LavAutColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
