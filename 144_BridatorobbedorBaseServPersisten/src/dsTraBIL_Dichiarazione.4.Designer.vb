Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_005 As _BIL_005DataTable
        
        Public Overloads ReadOnly Property CIIOltreAltri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CIIOltreAltriColumn), Me.dtBIL_005.CIIOltreAltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CII5terRipDa() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_005.CII5terRipDaColumn), Me.dtBIL_005.CII5terRipDaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CII5terRipDaColumn), value, Me.dtBIL_005.CII5terRipDaColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroNota() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_005.IntroNotaColumn), Me.dtBIL_005.IntroNotaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.IntroNotaColumn), value, Me.dtBIL_005.IntroNotaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcMutua() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_005.CalcMutuaColumn), Me.dtBIL_005.CalcMutuaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CalcMutuaColumn), value, Me.dtBIL_005.CalcMutuaColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoMutua() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_005.TipoMutuaColumn), Me.dtBIL_005.TipoMutuaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.TipoMutuaColumn), value, Me.dtBIL_005.TipoMutuaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads Property RicaSoci_Consu() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.RicaSoci_ConsuColumn), Me.dtBIL_005.RicaSoci_ConsuColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.RicaSoci_ConsuColumn), value, Me.dtBIL_005.RicaSoci_ConsuColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RicaSoci_Consu(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.RicaSoci_ConsuColumn), Me.dtBIL_005.RicaSoci_ConsuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RicaVend_Consu() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.RicaVend_ConsuColumn), Me.dtBIL_005.RicaVend_ConsuColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.RicaVend_ConsuColumn), value, Me.dtBIL_005.RicaVend_ConsuColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RicaVend_Consu(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.RicaVend_ConsuColumn), Me.dtBIL_005.RicaVend_ConsuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Prevale_Consu() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_ConsuColumn), Me.dtBIL_005.Prevale_ConsuColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.Prevale_ConsuColumn), value, Me.dtBIL_005.Prevale_ConsuColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Prevale_Consu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_ConsuColumn), Me.dtBIL_005.Prevale_ConsuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoSoci_Lavo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSoci_LavoColumn), Me.dtBIL_005.CostoSoci_LavoColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoSoci_LavoColumn), value, Me.dtBIL_005.CostoSoci_LavoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoSoci_Lavo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSoci_LavoColumn), Me.dtBIL_005.CostoSoci_LavoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property OneriSoc_Lavo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.OneriSoc_LavoColumn), Me.dtBIL_005.OneriSoc_LavoColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.OneriSoc_LavoColumn), value, Me.dtBIL_005.OneriSoc_LavoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property OneriSoc_Lavo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.OneriSoc_LavoColumn), Me.dtBIL_005.OneriSoc_LavoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property AltriCosti_Lavo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.AltriCosti_LavoColumn), Me.dtBIL_005.AltriCosti_LavoColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.AltriCosti_LavoColumn), value, Me.dtBIL_005.AltriCosti_LavoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property AltriCosti_Lavo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.AltriCosti_LavoColumn), Me.dtBIL_005.AltriCosti_LavoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Prevale_Lavo() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_LavoColumn), Me.dtBIL_005.Prevale_LavoColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.Prevale_LavoColumn), value, Me.dtBIL_005.Prevale_LavoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Prevale_Lavo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_LavoColumn), Me.dtBIL_005.Prevale_LavoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoMate_Confe() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoMate_ConfeColumn), Me.dtBIL_005.CostoMate_ConfeColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoMate_ConfeColumn), value, Me.dtBIL_005.CostoMate_ConfeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoMate_Confe(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoMate_ConfeColumn), Me.dtBIL_005.CostoMate_ConfeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoPri_Confe() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoPri_ConfeColumn), Me.dtBIL_005.CostoPri_ConfeColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoPri_ConfeColumn), value, Me.dtBIL_005.CostoPri_ConfeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoPri_Confe(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoPri_ConfeColumn), Me.dtBIL_005.CostoPri_ConfeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Prevale_Confe() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_ConfeColumn), Me.dtBIL_005.Prevale_ConfeColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.Prevale_ConfeColumn), value, Me.dtBIL_005.Prevale_ConfeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Prevale_Confe(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_ConfeColumn), Me.dtBIL_005.Prevale_ConfeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Stampa_Agri() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_005.Stampa_AgriColumn), Me.dtBIL_005.Stampa_AgriColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.Stampa_AgriColumn), value, Me.dtBIL_005.Stampa_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads Property QuaConf_Agri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.QuaConf_AgriColumn), Me.dtBIL_005.QuaConf_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.QuaConf_AgriColumn), value, Me.dtBIL_005.QuaConf_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property QuaConf_Agri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.QuaConf_AgriColumn), Me.dtBIL_005.QuaConf_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property QuaTota_Agri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.QuaTota_AgriColumn), Me.dtBIL_005.QuaTota_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.QuaTota_AgriColumn), value, Me.dtBIL_005.QuaTota_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property QuaTota_Agri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.QuaTota_AgriColumn), Me.dtBIL_005.QuaTota_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PrevaleQua_Agri() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.PrevaleQua_AgriColumn), Me.dtBIL_005.PrevaleQua_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.PrevaleQua_AgriColumn), value, Me.dtBIL_005.PrevaleQua_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PrevaleQua_Agri(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.PrevaleQua_AgriColumn), Me.dtBIL_005.PrevaleQua_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property ValConf_Agri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.ValConf_AgriColumn), Me.dtBIL_005.ValConf_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.ValConf_AgriColumn), value, Me.dtBIL_005.ValConf_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property ValConf_Agri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.ValConf_AgriColumn), Me.dtBIL_005.ValConf_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property ValTota_Agri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.ValTota_AgriColumn), Me.dtBIL_005.ValTota_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.ValTota_AgriColumn), value, Me.dtBIL_005.ValTota_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property ValTota_Agri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.ValTota_AgriColumn), Me.dtBIL_005.ValTota_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PrevaleVal_Agri() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.PrevaleVal_AgriColumn), Me.dtBIL_005.PrevaleVal_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.PrevaleVal_AgriColumn), value, Me.dtBIL_005.PrevaleVal_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PrevaleVal_Agri(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.PrevaleVal_AgriColumn), Me.dtBIL_005.PrevaleVal_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoSoci_Servi() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSoci_ServiColumn), Me.dtBIL_005.CostoSoci_ServiColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoSoci_ServiColumn), value, Me.dtBIL_005.CostoSoci_ServiColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoSoci_Servi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSoci_ServiColumn), Me.dtBIL_005.CostoSoci_ServiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoSer_Servi() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSer_ServiColumn), Me.dtBIL_005.CostoSer_ServiColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoSer_ServiColumn), value, Me.dtBIL_005.CostoSer_ServiColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoSer_Servi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSer_ServiColumn), Me.dtBIL_005.CostoSer_ServiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
