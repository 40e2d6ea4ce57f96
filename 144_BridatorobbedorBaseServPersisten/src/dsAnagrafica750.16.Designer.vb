Option Strict Off
Option Explicit On

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property TitoloInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.TitoloInt_IRAPColumn), Me.dt750_088.TitoloInt_IRAPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.TitoloInt_IRAPColumn), value, Me.dt750_088.TitoloInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_StartUp() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_StartUpColumn), Me.dt750_088.NumS_StartUpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumS_StartUpColumn), value, Me.dt750_088.NumS_StartUpColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_ZFU() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_ZFUColumn), Me.dt750_088.NumS_ZFUColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumS_ZFUColumn), value, Me.dt750_088.NumS_ZFUColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_ZES() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_ZESColumn), Me.dt750_088.NumS_ZESColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumS_ZESColumn), value, Me.dt750_088.NumS_ZESColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpTelem() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ImpTelemColumn), Me.dt750_088.ImpTelemColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.ImpTelemColumn), value, Me.dt750_088.ImpTelemColumn.ColumnName)
            End Set
        End Property
        
        Public Property DichStudiChiusa() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DichStudiChiusaColumn), Me.dt750_088.DichStudiChiusaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DichStudiChiusaColumn), value, Me.dt750_088.DichStudiChiusaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DichStudiAnamalia() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DichStudiAnamaliaColumn), Me.dt750_088.DichStudiAnamaliaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DichStudiAnamaliaColumn), value, Me.dt750_088.DichStudiAnamaliaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DichStudiStampata() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DichStudiStampataColumn), Me.dt750_088.DichStudiStampataColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DichStudiStampataColumn), value, Me.dt750_088.DichStudiStampataColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompTR() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Old_CompTRColumn), Me.dt750_088.Old_CompTRColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.Old_CompTRColumn), value, Me.dt750_088.Old_CompTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property Calcolo_FRedditi() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.Calcolo_FRedditiColumn), Me.dt750_088.Calcolo_FRedditiColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo_FRedditi della tabella 750_088", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_088.Calcolo_FRedditiColumn), value, Me.dt750_088.Calcolo_FRedditiColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Calcolo_FIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.Calcolo_FIrapColumn), Me.dt750_088.Calcolo_FIrapColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo_FIrap della tabella 750_088", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_088.Calcolo_FIrapColumn), value, Me.dt750_088.Calcolo_FIrapColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property NumOPSezI() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumOPSezIColumn), Me.dt750_088.NumOPSezIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumOPSezIColumn), value, Me.dt750_088.NumOPSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property StaSoloCol() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StaSoloColColumn), Me.dt750_088.StaSoloColColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StaSoloCol della tabella 750_088", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_088.StaSoloColColumn), value, Me.dt750_088.StaSoloColColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property DicCompilata() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DicCompilataColumn), Me.dt750_088.DicCompilataColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DicCompilataColumn), value, Me.dt750_088.DicCompilataColumn.ColumnName)
            End Set
        End Property
        
        Public Property DicCompilata_Irap() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DicCompilata_IrapColumn), Me.dt750_088.DicCompilata_IrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DicCompilata_IrapColumn), value, Me.dt750_088.DicCompilata_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresDichIntRed() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatPresDichIntRedColumn), Me.dt750_088.DatPresDichIntRedColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DatPresDichIntRedColumn), value, Me.dt750_088.DatPresDichIntRedColumn.ColumnName)
            End Set
        End Property
        
        Public Property StabOrg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.StabOrgColumn), Me.dt750_088.StabOrgColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StabOrgColumn), value, Me.dt750_088.StabOrgColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumModSocAgr() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumModSocAgrColumn), Me.dt750_088.NumModSocAgrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumModSocAgrColumn), value, Me.dt750_088.NumModSocAgrColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumIns_RH() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RHColumn), Me.dt750_088.NumIns_RHColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RHColumn), value, Me.dt750_088.NumIns_RHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RH(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RHColumn), Me.dt750_088.NumIns_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RL() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RLColumn), Me.dt750_088.NumIns_RLColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RLColumn), value, Me.dt750_088.NumIns_RLColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RL(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RLColumn), Me.dt750_088.NumIns_RLColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezI() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIColumn), Me.dt750_088.NumIns_RMSezIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezIColumn), value, Me.dt750_088.NumIns_RMSezIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezI(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIColumn), Me.dt750_088.NumIns_RMSezIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezII() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIIColumn), Me.dt750_088.NumIns_RMSezIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezIIColumn), value, Me.dt750_088.NumIns_RMSezIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIIColumn), Me.dt750_088.NumIns_RMSezIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezIII() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIIIColumn), Me.dt750_088.NumIns_RMSezIIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezIIIColumn), value, Me.dt750_088.NumIns_RMSezIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezIII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIIIColumn), Me.dt750_088.NumIns_RMSezIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIVColumn), Me.dt750_088.NumIns_RMSezIVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezIVColumn), value, Me.dt750_088.NumIns_RMSezIVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezIV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezIVColumn), Me.dt750_088.NumIns_RMSezIVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVColumn), Me.dt750_088.NumIns_RMSezVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezVColumn), value, Me.dt750_088.NumIns_RMSezVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVColumn), Me.dt750_088.NumIns_RMSezVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezVI() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVIColumn), Me.dt750_088.NumIns_RMSezVIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezVIColumn), value, Me.dt750_088.NumIns_RMSezVIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezVI(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVIColumn), Me.dt750_088.NumIns_RMSezVIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RMSezVII() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVIIColumn), Me.dt750_088.NumIns_RMSezVIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumIns_RMSezVIIColumn), value, Me.dt750_088.NumIns_RMSezVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RMSezVII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_088.NumIns_RMSezVIIColumn), Me.dt750_088.NumIns_RMSezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumX() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumXColumn), Me.dt750_088.NumXColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumXColumn), value, Me.dt750_088.NumXColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumRighiXSezII() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumRighiXSezIIColumn), Me.dt750_088.NumRighiXSezIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.NumRighiXSezIIColumn), value, Me.dt750_088.NumRighiXSezIIColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
