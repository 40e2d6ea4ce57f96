Option Strict Off
Option Explicit On

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_Altro04Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04DexColumn)
                ChkLst_Altro04Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro04DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro04DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro04Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04YesColumn)
                ChkLst_Altro04Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro04YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro04YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro04No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04NoColumn)
                ChkLst_Altro04No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro04NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro04NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro05Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05CodColumn)
                ChkLst_Altro05Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro05CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro05CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro05Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05DexColumn)
                ChkLst_Altro05Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro05DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro05DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro05Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05YesColumn)
                ChkLst_Altro05Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro05YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro05YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro05No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05NoColumn)
                ChkLst_Altro05No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro05NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro05NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro06Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06CodColumn)
                ChkLst_Altro06Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro06CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro06CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro06Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06DexColumn)
                ChkLst_Altro06Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro06DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro06DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro06Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06YesColumn)
                ChkLst_Altro06Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro06YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro06YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro06No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06NoColumn)
                ChkLst_Altro06No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro06NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro06NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro07Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07CodColumn)
                ChkLst_Altro07Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro07CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro07CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro07Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07DexColumn)
                ChkLst_Altro07Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro07DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro07DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro07Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07YesColumn)
                ChkLst_Altro07Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro07YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro07YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro07No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07NoColumn)
                ChkLst_Altro07No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro07NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro07NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro08Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08CodColumn)
                ChkLst_Altro08Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro08CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro08CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro08Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08DexColumn)
                ChkLst_Altro08Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro08DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro08DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro08Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08YesColumn)
                ChkLst_Altro08Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro08YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro08YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro08No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08NoColumn)
                ChkLst_Altro08No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro08NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro08NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro09Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09CodColumn)
                ChkLst_Altro09Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro09CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro09CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro09Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09DexColumn)
                ChkLst_Altro09Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro09DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro09DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro09Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09YesColumn)
                ChkLst_Altro09Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro09YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro09YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro09No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09NoColumn)
                ChkLst_Altro09No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro09NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro09NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro10Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10CodColumn)
                ChkLst_Altro10Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro10CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro10CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro10Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10DexColumn)
                ChkLst_Altro10Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro10DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro10DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro10Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10YesColumn)
                ChkLst_Altro10Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro10YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro10YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro10No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10NoColumn)
                ChkLst_Altro10No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro10NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro10NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10NoColumn) = x
            End Set
        End Property
        
        Public Property ProvConv() As Short
            Get
                Dim x As Object = Me(Me.dt750_088.ProvConvColumn)
                ProvConv = Me.GetFieldShort(x, Me.dt750_088.ProvConvColumn.ColumnName)
                Me(Me.dt750_088.ProvConvColumn) = x
            End Get
            Set
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ProvConv del" &
                            "la tabella 750_088",value.ToString()))
                    Return
                End If
                Dim x As Object = Me(Me.dt750_088.ProvConvColumn)
                Me.SetField(x, value, Me.dt750_088.ProvConvColumn.ColumnName)
                Me(Me.dt750_088.ProvConvColumn) = x
            End Set
        End Property
        
        Public Property DatVarConv() As String
            Get
                Dim x As Object = Me(Me.dt750_088.DatVarConvColumn)
                DatVarConv = Me.GetFieldString(x, Me.dt750_088.DatVarConvColumn.ColumnName)
                Me(Me.dt750_088.DatVarConvColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.DatVarConvColumn)
                Me.SetField(x, value, Me.dt750_088.DatVarConvColumn.ColumnName)
                Me(Me.dt750_088.DatVarConvColumn) = x
            End Set
        End Property
        
        Public Property OraVarConv() As String
            Get
                Dim x As Object = Me(Me.dt750_088.OraVarConvColumn)
                OraVarConv = Me.GetFieldString(x, Me.dt750_088.OraVarConvColumn.ColumnName)
                Me(Me.dt750_088.OraVarConvColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.OraVarConvColumn)
                Me.SetField(x, value, Me.dt750_088.OraVarConvColumn.ColumnName)
                Me(Me.dt750_088.OraVarConvColumn) = x
            End Set
        End Property
        
        Public Property DatVarOmn() As String
            Get
                Dim x As Object = Me(Me.dt750_088.DatVarOmnColumn)
                DatVarOmn = Me.GetFieldString(x, Me.dt750_088.DatVarOmnColumn.ColumnName)
                Me(Me.dt750_088.DatVarOmnColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.DatVarOmnColumn)
                Me.SetField(x, value, Me.dt750_088.DatVarOmnColumn.ColumnName)
                Me(Me.dt750_088.DatVarOmnColumn) = x
            End Set
        End Property
        
        Public Property OraVarOmn() As String
            Get
                Dim x As Object = Me(Me.dt750_088.OraVarOmnColumn)
                OraVarOmn = Me.GetFieldString(x, Me.dt750_088.OraVarOmnColumn.ColumnName)
                Me(Me.dt750_088.OraVarOmnColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.OraVarOmnColumn)
                Me.SetField(x, value, Me.dt750_088.OraVarOmnColumn.ColumnName)
                Me(Me.dt750_088.OraVarOmnColumn) = x
            End Set
        End Property
        
        Public Property Var_DataF24() As String
            Get
                Dim x As Object = Me(Me.dt750_088.Var_DataF24Column)
                Var_DataF24 = Me.GetFieldString(x, Me.dt750_088.Var_DataF24Column.ColumnName)
                Me(Me.dt750_088.Var_DataF24Column) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.Var_DataF24Column)
                Me.SetField(x, value, Me.dt750_088.Var_DataF24Column.ColumnName)
                Me(Me.dt750_088.Var_DataF24Column) = x
            End Set
        End Property
        
        Public Property Var_OraF24() As String
            Get
                Dim x As Object = Me(Me.dt750_088.Var_OraF24Column)
                Var_OraF24 = Me.GetFieldString(x, Me.dt750_088.Var_OraF24Column.ColumnName)
                Me(Me.dt750_088.Var_OraF24Column) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.Var_OraF24Column)
                Me.SetField(x, value, Me.dt750_088.Var_OraF24Column.ColumnName)
                Me(Me.dt750_088.Var_OraF24Column) = x
            End Set
        End Property
        
    End Class
    
End Class
