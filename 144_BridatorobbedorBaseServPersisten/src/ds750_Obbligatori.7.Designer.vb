Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N14LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14LavAutColumn), Me.dt750_027.N14LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15RipCFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.N15RipCFCColumn), Me.dt750_027.N15RipCFCColumn.ColumnName)
            End Get
            Set
                If (CStr("0|1").Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N15RipCFC della tabella 750_027", value.ToString))
                    Exit Property
                End If
                Me.SetField(Me(Me.dt750_027.N15RipCFCColumn), value, Me.dt750_027.N15RipCFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property N15c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c1Column), Me.dt750_027.N15c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15c1Column), value, Me.dt750_027.N15c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c1Column), Me.dt750_027.N15c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c2Column), Me.dt750_027.N15c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15c2Column), value, Me.dt750_027.N15c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c2Column), Me.dt750_027.N15c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c3Column), Me.dt750_027.N15c3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15c3Column), value, Me.dt750_027.N15c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c3Column), Me.dt750_027.N15c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15UtiDistr_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15UtiDistr_IresColumn), Me.dt750_027.N15UtiDistr_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15UtiDistr_IresColumn), value, Me.dt750_027.N15UtiDistr_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15UtiDistr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15UtiDistr_IresColumn), Me.dt750_027.N15UtiDistr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c4Column), Me.dt750_027.N15c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15c4Column), value, Me.dt750_027.N15c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c4Column), Me.dt750_027.N15c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c1Column), Me.dt750_027.N18c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c1Column), value, Me.dt750_027.N18c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c1Column), Me.dt750_027.N18c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c2Column), Me.dt750_027.N18c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c2Column), value, Me.dt750_027.N18c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c2Column), Me.dt750_027.N18c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c3Column), Me.dt750_027.N18c3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c3Column), value, Me.dt750_027.N18c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c3Column), Me.dt750_027.N18c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c4Column), Me.dt750_027.N18c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c4Column), value, Me.dt750_027.N18c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c4Column), Me.dt750_027.N18c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c5Column), Me.dt750_027.N18c5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c5Column), value, Me.dt750_027.N18c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c5Column), Me.dt750_027.N18c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c6Column), Me.dt750_027.N18c6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c6Column), value, Me.dt750_027.N18c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c6Column), Me.dt750_027.N18c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7Column), Me.dt750_027.N18c7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c7Column), value, Me.dt750_027.N18c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7Column), Me.dt750_027.N18c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N22c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c1Column), Me.dt750_027.N22c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N22c1Column), value, Me.dt750_027.N22c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N22c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c1Column), Me.dt750_027.N22c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N22c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c2Column), Me.dt750_027.N22c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N22c2Column), value, Me.dt750_027.N22c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N22c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c2Column), Me.dt750_027.N22c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_RF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RFColumn), Me.dt750_027.CreImp_RFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_RFColumn), value, Me.dt750_027.CreImp_RFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_RF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RFColumn), Me.dt750_027.CreImp_RFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_RG() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RGColumn), Me.dt750_027.CreImp_RGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_RGColumn), value, Me.dt750_027.CreImp_RGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RGColumn), Me.dt750_027.CreImp_RGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_RH() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RHColumn), Me.dt750_027.CreImp_RHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_RHColumn), value, Me.dt750_027.CreImp_RHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_RH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RHColumn), Me.dt750_027.CreImp_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_Altro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_AltroColumn), Me.dt750_027.CreImp_AltroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_AltroColumn), value, Me.dt750_027.CreImp_AltroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_Altro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_AltroColumn), Me.dt750_027.CreImp_AltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_Tot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_TotColumn), Me.dt750_027.CreImp_TotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_TotColumn), value, Me.dt750_027.CreImp_TotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_TotColumn), Me.dt750_027.CreImp_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriCre_RF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RFColumn), Me.dt750_027.AltriCre_RFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.AltriCre_RFColumn), value, Me.dt750_027.AltriCre_RFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriCre_RF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RFColumn), Me.dt750_027.AltriCre_RFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriCre_RG() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RGColumn), Me.dt750_027.AltriCre_RGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.AltriCre_RGColumn), value, Me.dt750_027.AltriCre_RGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriCre_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RGColumn), Me.dt750_027.AltriCre_RGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriCre_RH() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RHColumn), Me.dt750_027.AltriCre_RHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.AltriCre_RHColumn), value, Me.dt750_027.AltriCre_RHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriCre_RH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RHColumn), Me.dt750_027.AltriCre_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
