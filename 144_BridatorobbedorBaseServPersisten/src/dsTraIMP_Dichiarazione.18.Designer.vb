Option Strict Off
Option Explicit On

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_072Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property VarDimCod51() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod51Column), Me.dtIMP_072.VarDimCod51Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod51Column), value, Me.dtIMP_072.VarDimCod51Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal51() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal51Column), Me.dtIMP_072.VarDimVal51Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal51Column), value, Me.dtIMP_072.VarDimVal51Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal51 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal51(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal51Column), Me.dtIMP_072.VarDimVal51Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpInd_EsPrec() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.ImpInd_EsPrecColumn), Me.dtIMP_072.ImpInd_EsPrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.ImpInd_EsPrecColumn), value, Me.dtIMP_072.ImpInd_EsPrecColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo ImpInd_EsPrec erroghiando segno.
        '''</summary>
        Public ReadOnly Property ImpInd_EsPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.ImpInd_EsPrecColumn), Me.dtIMP_072.ImpInd_EsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod72() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarAumCod72Column), Me.dtIMP_072.VarAumCod72Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumCod72Column), value, Me.dtIMP_072.VarAumCod72Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal72() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal72Column), Me.dtIMP_072.VarAumVal72Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumVal72Column), value, Me.dtIMP_072.VarAumVal72Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarAumVal72 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarAumVal72(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal72Column), Me.dtIMP_072.VarAumVal72Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod74() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod74Column), Me.dtIMP_072.VarDimCod74Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod74Column), value, Me.dtIMP_072.VarDimCod74Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal74() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal74Column), Me.dtIMP_072.VarDimVal74Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal74Column), value, Me.dtIMP_072.VarDimVal74Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal74 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal74(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal74Column), Me.dtIMP_072.VarDimVal74Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod95() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod95Column), Me.dtIMP_072.VarDimCod95Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod95Column), value, Me.dtIMP_072.VarDimCod95Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal95() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal95Column), Me.dtIMP_072.VarDimVal95Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal95Column), value, Me.dtIMP_072.VarDimVal95Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal95 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal95(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal95Column), Me.dtIMP_072.VarDimVal95Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod96() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod96Column), Me.dtIMP_072.VarDimCod96Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod96Column), value, Me.dtIMP_072.VarDimCod96Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal96() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal96Column), Me.dtIMP_072.VarDimVal96Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal96Column), value, Me.dtIMP_072.VarDimVal96Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal96 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal96(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal96Column), Me.dtIMP_072.VarDimVal96Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntRipDal() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.IntRipDalColumn), Me.dtIMP_072.IntRipDalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.IntRipDalColumn), value, Me.dtIMP_072.IntRipDalColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo IntRipDal erroghiando segno.
        '''</summary>
        Public ReadOnly Property IntRipDal(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.IntRipDalColumn), Me.dtIMP_072.IntRipDalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F122_ROLCONTante() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.F122_ROLCONTanteColumn), Me.dtIMP_072.F122_ROLCONTanteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.F122_ROLCONTanteColumn), value, Me.dtIMP_072.F122_ROLCONTanteColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo F122_ROLCONTante erroghiando segno.
        '''</summary>
        Public ReadOnly Property F122_ROLCONTante(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.F122_ROLCONTanteColumn), Me.dtIMP_072.F122_ROLCONTanteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F122_ROLCONTdal() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.F122_ROLCONTdalColumn), Me.dtIMP_072.F122_ROLCONTdalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.F122_ROLCONTdalColumn), value, Me.dtIMP_072.F122_ROLCONTdalColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo F122_ROLCONTdal erroghiando segno.
        '''</summary>
        Public ReadOnly Property F122_ROLCONTdal(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.F122_ROLCONTdalColumn), Me.dtIMP_072.F122_ROLCONTdalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F121_Tras_Ante() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.F121_Tras_AnteColumn), Me.dtIMP_072.F121_Tras_AnteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.F121_Tras_AnteColumn), value, Me.dtIMP_072.F121_Tras_AnteColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo F121_Tras_Ante erroghiando segno.
        '''</summary>
        Public ReadOnly Property F121_Tras_Ante(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.F121_Tras_AnteColumn), Me.dtIMP_072.F121_Tras_AnteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F121_Tras_Dal() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.F121_Tras_DalColumn), Me.dtIMP_072.F121_Tras_DalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.F121_Tras_DalColumn), value, Me.dtIMP_072.F121_Tras_DalColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo F121_Tras_Dal erroghiando segno.
        '''</summary>
        Public ReadOnly Property F121_Tras_Dal(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.F121_Tras_DalColumn), Me.dtIMP_072.F121_Tras_DalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.Sys_NumArcColumn), Me.dtIMP_072.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.Sys_NumArcColumn), value, Me.dtIMP_072.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dtIMP_072.Sys_IdentityColumn), Me.dtIMP_072.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.Sys_IdentityColumn), value, Me.dtIMP_072.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dtIMP_072.Sys_NumDicColumn), Me.dtIMP_072.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.Sys_NumDicColumn), value, Me.dtIMP_072.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property ReddAttTrasfTerr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.ReddAttTrasfTerrColumn), Me.dtIMP_072.ReddAttTrasfTerrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.ReddAttTrasfTerrColumn), value, Me.dtIMP_072.ReddAttTrasfTerrColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo ReddAttTrasfTerr erroghiando segno.
        '''</summary>
        Public ReadOnly Property ReddAttTrasfTerr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.ReddAttTrasfTerrColumn), Me.dtIMP_072.ReddAttTrasfTerrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod97() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod97Column), Me.dtIMP_072.VarDimCod97Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod97Column), value, Me.dtIMP_072.VarDimCod97Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal97() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal97Column), Me.dtIMP_072.VarDimVal97Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal97Column), value, Me.dtIMP_072.VarDimVal97Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal97 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal97(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal97Column), Me.dtIMP_072.VarDimVal97Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IMU_IMI_IMIS_Ded() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.IMU_IMI_IMIS_DedColumn), Me.dtIMP_072.IMU_IMI_IMIS_DedColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.IMU_IMI_IMIS_DedColumn), value, Me.dtIMP_072.IMU_IMI_IMIS_DedColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo IMU_IMI_IMIS_Ded erroghiando segno.
        '''</summary>
        Public ReadOnly Property IMU_IMI_IMIS_Ded(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.IMU_IMI_IMIS_DedColumn), Me.dtIMP_072.IMU_IMI_IMIS_DedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Function GetIMP_280Rows() As _IMP_280Row()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("IMP_072IMP_280")),_IMP_280Row())
        End Function
        
        Public Property _IMP_001RowParent() As _IMP_001Row
            Get
                Return CType(MyBase.GetParentRow(Me.Table.ParentRelations("IMP_001IMP_072")),_IMP_001Row)
            End Get
            Set
                MyBase.SetParentRow(value, Me.Table.ParentRelations("IMP_001IMP_072"))
            End Set
        End Property
    End Class
    
End Class
