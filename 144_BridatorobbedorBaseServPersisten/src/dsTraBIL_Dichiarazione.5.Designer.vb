Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Prevale_Servi() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_005.Prevale_ServiColumn), Me.dtBIL_005.Prevale_ServiColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Decimal)(Me.Item(Me.dtBIL_005.Prevale_ServiColumn), value, Me.dtBIL_005.Prevale_ServiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Prevale_Servi(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_005.Prevale_ServiColumn), Me.dtBIL_005.Prevale_ServiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Prevale_Miste() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_005.Prevale_MisteColumn), Me.dtBIL_005.Prevale_MisteColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Decimal)(Me.Item(Me.dtBIL_005.Prevale_MisteColumn), value, Me.dtBIL_005.Prevale_MisteColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Prevale_Miste(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_005.Prevale_MisteColumn), Me.dtBIL_005.Prevale_MisteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntroNotaAtti() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroNotaAttiColumn), Me.dtBIL_005.IntroNotaAttiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroNotaAttiColumn), value, Me.dtBIL_005.IntroNotaAttiColumn.ColumnName)
            End Set
        End Property
        
        Public Property IncludiMutua() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IncludiMutuaColumn), Me.dtBIL_005.IncludiMutuaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IncludiMutuaColumn), value, Me.dtBIL_005.IncludiMutuaColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroA() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroAColumn), Me.dtBIL_005.IntroAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroAColumn), value, Me.dtBIL_005.IntroAColumn.ColumnName)
            End Set
        End Property
        
        Public Property AII() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIIColumn), Me.dtBIL_005.AIIColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AIIColumn), value, Me.dtBIL_005.AIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIIColumn), Me.dtBIL_005.AIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AParteDaRich() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AParteDaRichColumn), Me.dtBIL_005.AParteDaRichColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AParteDaRichColumn), value, Me.dtBIL_005.AParteDaRichColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AParteDaRich(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AParteDaRichColumn), Me.dtBIL_005.AParteDaRichColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AI() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIColumn), Me.dtBIL_005.AIColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AIColumn), value, Me.dtBIL_005.AIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIColumn), Me.dtBIL_005.AIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AIIVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIIVarColumn), Me.dtBIL_005.AIIVarColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AIIVarColumn), value, Me.dtBIL_005.AIIVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AIIVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIIVarColumn), Me.dtBIL_005.AIIVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AParteDaRichVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AParteDaRichVarColumn), Me.dtBIL_005.AParteDaRichVarColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AParteDaRichVarColumn), value, Me.dtBIL_005.AParteDaRichVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AParteDaRichVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AParteDaRichVarColumn), Me.dtBIL_005.AParteDaRichVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AIVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIVarColumn), Me.dtBIL_005.AIVarColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AIVarColumn), value, Me.dtBIL_005.AIVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AIVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIVarColumn), Me.dtBIL_005.AIVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CommentoA() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.CommentoAColumn), Me.dtBIL_005.CommentoAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.CommentoAColumn), value, Me.dtBIL_005.CommentoAColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroImmo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroImmoColumn), Me.dtBIL_005.IntroImmoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroImmoColumn), value, Me.dtBIL_005.IntroImmoColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroMovImmo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroMovImmoColumn), Me.dtBIL_005.IntroMovImmoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroMovImmoColumn), value, Me.dtBIL_005.IntroMovImmoColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroImmoimm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroImmoimmColumn), Me.dtBIL_005.IntroImmoimmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroImmoimmColumn), value, Me.dtBIL_005.IntroImmoimmColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroBI() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroBIColumn), Me.dtBIL_005.IntroBIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroBIColumn), value, Me.dtBIL_005.IntroBIColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1Column), Me.dtBIL_005.BI1Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1Column), value, Me.dtBIL_005.BI1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1Column), Me.dtBIL_005.BI1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BI1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BI1Column), Me.dtBIL_005.Q_BI1Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.Q_BI1Column), value, Me.dtBIL_005.Q_BI1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BI1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BI1Column), Me.dtBIL_005.Q_BI1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Incre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1IncreColumn), Me.dtBIL_005.BI1IncreColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1IncreColumn), value, Me.dtBIL_005.BI1IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1IncreColumn), Me.dtBIL_005.BI1IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Ricla() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1RiclaColumn), Me.dtBIL_005.BI1RiclaColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1RiclaColumn), value, Me.dtBIL_005.BI1RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1RiclaColumn), Me.dtBIL_005.BI1RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Decre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1DecreColumn), Me.dtBIL_005.BI1DecreColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1DecreColumn), value, Me.dtBIL_005.BI1DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1DecreColumn), Me.dtBIL_005.BI1DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Rival() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1RivalColumn), Me.dtBIL_005.BI1RivalColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1RivalColumn), value, Me.dtBIL_005.BI1RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1RivalColumn), Me.dtBIL_005.BI1RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Ammo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1AmmoColumn), Me.dtBIL_005.BI1AmmoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1AmmoColumn), value, Me.dtBIL_005.BI1AmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1AmmoColumn), Me.dtBIL_005.BI1AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1AmmoConto() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1AmmoContoColumn), Me.dtBIL_005.BI1AmmoContoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1AmmoContoColumn), value, Me.dtBIL_005.BI1AmmoContoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1AmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1AmmoContoColumn), Me.dtBIL_005.BI1AmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1UtiFndAmmo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1UtiFndAmmoColumn), Me.dtBIL_005.BI1UtiFndAmmoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1UtiFndAmmoColumn), value, Me.dtBIL_005.BI1UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1UtiFndAmmoColumn), Me.dtBIL_005.BI1UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
