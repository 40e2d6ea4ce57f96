Option Strict Off
Option Explicit On

Partial Public Class ds750_040
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_040Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CredUtilCompCre190() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CredUtilCompCre190Column), dt750_040.CredUtilCompCre190Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CredUtilCompCre190Column), value, dt750_040.CredUtilCompCre190Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CredUtilCompCre190(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CredUtilCompCre190Column), dt750_040.CredUtilCompCre190Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreConsCre190() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CreConsCre190Column), dt750_040.CreConsCre190Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CreConsCre190Column), value, dt750_040.CreConsCre190Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreConsCre190(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CreConsCre190Column), dt750_040.CreConsCre190Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ErroriContInte() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.ErroriContInteColumn), dt750_040.ErroriContInteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.ErroriContInteColumn), value, dt750_040.ErroriContInteColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ErroriContInte(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.ErroriContInteColumn), dt750_040.ErroriContInteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggiorCredito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.MaggiorCreditoColumn), dt750_040.MaggiorCreditoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.MaggiorCreditoColumn), value, dt750_040.MaggiorCreditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggiorCredito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.MaggiorCreditoColumn), dt750_040.MaggiorCreditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TipoAiuto() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.TipoAiutoColumn), dt750_040.TipoAiutoColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoAiuto della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.TipoAiutoColumn), value, dt750_040.TipoAiutoColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Quadro() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.QuadroColumn), dt750_040.QuadroColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Quadro della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.QuadroColumn), value, dt750_040.QuadroColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoNorma() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.TipoNormaColumn), dt750_040.TipoNormaColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoNorma della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.TipoNormaColumn), value, dt750_040.TipoNormaColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Anno() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.AnnoColumn), dt750_040.AnnoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.AnnoColumn), value, dt750_040.AnnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodRegBase() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodRegBaseColumn), dt750_040.CodRegBaseColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodRegBaseColumn), value, dt750_040.CodRegBaseColumn.ColumnName)
            End Set
        End Property
        
        Public Property Numero() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.NumeroColumn), dt750_040.NumeroColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.NumeroColumn), value, dt750_040.NumeroColumn.ColumnName)
            End Set
        End Property
        
        Public Property Articolo() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.ArticoloColumn), dt750_040.ArticoloColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.ArticoloColumn), value, dt750_040.ArticoloColumn.ColumnName)
            End Set
        End Property
        
        Public Property Estensione() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.EstensioneColumn), dt750_040.EstensioneColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Estensione della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.EstensioneColumn), value, dt750_040.EstensioneColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Comma_Num() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.Comma_NumColumn), dt750_040.Comma_NumColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.Comma_NumColumn), value, dt750_040.Comma_NumColumn.ColumnName)
            End Set
        End Property
        
        Public Property Comma_Est() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.Comma_EstColumn), dt750_040.Comma_EstColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Comma_Est della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.Comma_EstColumn), value, dt750_040.Comma_EstColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Comma_Let() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.Comma_LetColumn), dt750_040.Comma_LetColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.Comma_LetColumn), value, dt750_040.Comma_LetColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodCar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodCarColumn), dt750_040.CodCarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodCarColumn), value, dt750_040.CodCarColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodForGiu() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodForGiuColumn), dt750_040.CodForGiuColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodForGiuColumn), value, dt750_040.CodForGiuColumn.ColumnName)
            End Set
        End Property
        
        Public Property DimImpresa() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.DimImpresaColumn), dt750_040.DimImpresaColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna DimImpresa della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.DimImpresaColumn), value, dt750_040.DimImpresaColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property CodAtt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodAttColumn), dt750_040.CodAttColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodAttColumn), value, dt750_040.CodAttColumn.ColumnName)
            End Set
        End Property
        
        Public Property Settore() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.SettoreColumn), dt750_040.SettoreColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Settore della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.SettoreColumn), value, dt750_040.SettoreColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoSIEG() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.TipoSIEGColumn), dt750_040.TipoSIEGColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8|9|10|11|12|13".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSIEG della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.TipoSIEGColumn), value, dt750_040.TipoSIEGColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Importo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.ImportoColumn), dt750_040.ImportoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.ImportoColumn), value, dt750_040.ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Importo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.ImportoColumn), dt750_040.ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModIS201() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.NumModIS201Column), dt750_040.NumModIS201Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.NumModIS201Column), value, dt750_040.NumModIS201Column.ColumnName)
            End Set
        End Property
        
        Public Property DataIni() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.DataIniColumn), dt750_040.DataIniColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.DataIniColumn), value, dt750_040.DataIniColumn.ColumnName)
            End Set
        End Property
        
        Public Property DataFin() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.DataFinColumn), dt750_040.DataFinColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.DataFinColumn), value, dt750_040.DataFinColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodRegProg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodRegProgColumn), dt750_040.CodRegProgColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodRegProgColumn), value, dt750_040.CodRegProgColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodCom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodComColumn), dt750_040.CodComColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodComColumn), value, dt750_040.CodComColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipologiaCosti() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.TipologiaCostiColumn), dt750_040.TipologiaCostiColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|31".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipologiaCosti della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.TipologiaCostiColumn), value, dt750_040.TipologiaCostiColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property CostiAgev() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CostiAgevColumn), dt750_040.CostiAgevColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CostiAgevColumn), value, dt750_040.CostiAgevColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAgev(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CostiAgevColumn), dt750_040.CostiAgevColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
