Option Strict Off
Option Explicit On

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _IMP_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_TraUniUnNec() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_TraUniUnNecColumn), Me.dtIMP_088.ChkLst_TraUniUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_TraUniUnNecColumn), value, Me.dtIMP_088.ChkLst_TraUniUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataUnico() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.Var_DataUnicoColumn), Me.dtIMP_088.Var_DataUnicoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.Var_DataUnicoColumn), value, Me.dtIMP_088.Var_DataUnicoColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraUnico() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.Var_OraUnicoColumn), Me.dtIMP_088.Var_OraUnicoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.Var_OraUnicoColumn), value, Me.dtIMP_088.Var_OraUnicoColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataIrap() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.Var_DataIrapColumn), Me.dtIMP_088.Var_DataIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.Var_DataIrapColumn), value, Me.dtIMP_088.Var_DataIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraIrap() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.Var_OraIrapColumn), Me.dtIMP_088.Var_OraIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.Var_OraIrapColumn), value, Me.dtIMP_088.Var_OraIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro01CodColumn), Me.dtIMP_088.ChkLst_Altro01CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro01CodColumn), value, Me.dtIMP_088.ChkLst_Altro01CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro01DexColumn), Me.dtIMP_088.ChkLst_Altro01DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro01DexColumn), value, Me.dtIMP_088.ChkLst_Altro01DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro01YesColumn), Me.dtIMP_088.ChkLst_Altro01YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro01YesColumn), value, Me.dtIMP_088.ChkLst_Altro01YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro01NoColumn), Me.dtIMP_088.ChkLst_Altro01NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro01NoColumn), value, Me.dtIMP_088.ChkLst_Altro01NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro02CodColumn), Me.dtIMP_088.ChkLst_Altro02CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro02CodColumn), value, Me.dtIMP_088.ChkLst_Altro02CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro02DexColumn), Me.dtIMP_088.ChkLst_Altro02DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro02DexColumn), value, Me.dtIMP_088.ChkLst_Altro02DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro02YesColumn), Me.dtIMP_088.ChkLst_Altro02YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro02YesColumn), value, Me.dtIMP_088.ChkLst_Altro02YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro02NoColumn), Me.dtIMP_088.ChkLst_Altro02NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro02NoColumn), value, Me.dtIMP_088.ChkLst_Altro02NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro03CodColumn), Me.dtIMP_088.ChkLst_Altro03CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro03CodColumn), value, Me.dtIMP_088.ChkLst_Altro03CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro03DexColumn), Me.dtIMP_088.ChkLst_Altro03DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro03DexColumn), value, Me.dtIMP_088.ChkLst_Altro03DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro03YesColumn), Me.dtIMP_088.ChkLst_Altro03YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro03YesColumn), value, Me.dtIMP_088.ChkLst_Altro03YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro03NoColumn), Me.dtIMP_088.ChkLst_Altro03NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro03NoColumn), value, Me.dtIMP_088.ChkLst_Altro03NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro04Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro04CodColumn), Me.dtIMP_088.ChkLst_Altro04CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro04CodColumn), value, Me.dtIMP_088.ChkLst_Altro04CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro04Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro04DexColumn), Me.dtIMP_088.ChkLst_Altro04DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro04DexColumn), value, Me.dtIMP_088.ChkLst_Altro04DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro04Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro04YesColumn), Me.dtIMP_088.ChkLst_Altro04YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro04YesColumn), value, Me.dtIMP_088.ChkLst_Altro04YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro04No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro04NoColumn), Me.dtIMP_088.ChkLst_Altro04NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro04NoColumn), value, Me.dtIMP_088.ChkLst_Altro04NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro05Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro05CodColumn), Me.dtIMP_088.ChkLst_Altro05CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro05CodColumn), value, Me.dtIMP_088.ChkLst_Altro05CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro05Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro05DexColumn), Me.dtIMP_088.ChkLst_Altro05DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro05DexColumn), value, Me.dtIMP_088.ChkLst_Altro05DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro05Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro05YesColumn), Me.dtIMP_088.ChkLst_Altro05YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro05YesColumn), value, Me.dtIMP_088.ChkLst_Altro05YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro05No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro05NoColumn), Me.dtIMP_088.ChkLst_Altro05NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro05NoColumn), value, Me.dtIMP_088.ChkLst_Altro05NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro06Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro06CodColumn), Me.dtIMP_088.ChkLst_Altro06CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro06CodColumn), value, Me.dtIMP_088.ChkLst_Altro06CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro06Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro06DexColumn), Me.dtIMP_088.ChkLst_Altro06DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro06DexColumn), value, Me.dtIMP_088.ChkLst_Altro06DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro06Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro06YesColumn), Me.dtIMP_088.ChkLst_Altro06YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro06YesColumn), value, Me.dtIMP_088.ChkLst_Altro06YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro06No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro06NoColumn), Me.dtIMP_088.ChkLst_Altro06NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro06NoColumn), value, Me.dtIMP_088.ChkLst_Altro06NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro07Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro07CodColumn), Me.dtIMP_088.ChkLst_Altro07CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro07CodColumn), value, Me.dtIMP_088.ChkLst_Altro07CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro07Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro07DexColumn), Me.dtIMP_088.ChkLst_Altro07DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro07DexColumn), value, Me.dtIMP_088.ChkLst_Altro07DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro07Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro07YesColumn), Me.dtIMP_088.ChkLst_Altro07YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro07YesColumn), value, Me.dtIMP_088.ChkLst_Altro07YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro07No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro07NoColumn), Me.dtIMP_088.ChkLst_Altro07NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro07NoColumn), value, Me.dtIMP_088.ChkLst_Altro07NoColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
