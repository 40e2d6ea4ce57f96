Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _IMP_072Row
        Inherits DataRowBase
        
        Public Property EccRol4Per() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.EccRol4PerColumn), Me.dtIMP_072.EccRol4PerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.EccRol4PerColumn), value, Me.dtIMP_072.EccRol4PerColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload passes bolNegative on to GetFieldDec. The plain getter always passes
        ''' False, so EccRol4Per(False) and EccRol4Per return the same value. The overload is
        ''' read-only, so bolNegative affects reads only and every write goes through the plain
        ''' setter. The other Decimal and Long amounts with an overload work the same way.
        ''' </summary>
        Public ReadOnly Property EccRol4Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.EccRol4PerColumn), Me.dtIMP_072.EccRol4PerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRol3Per() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.EccRol3PerColumn), Me.dtIMP_072.EccRol3PerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.EccRol3PerColumn), value, Me.dtIMP_072.EccRol3PerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccRol3Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.EccRol3PerColumn), Me.dtIMP_072.EccRol3PerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRol2Per() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.EccRol2PerColumn), Me.dtIMP_072.EccRol2PerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.EccRol2PerColumn), value, Me.dtIMP_072.EccRol2PerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccRol2Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.EccRol2PerColumn), Me.dtIMP_072.EccRol2PerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRolPrecPEr() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.EccRolPrecPErColumn), Me.dtIMP_072.EccRolPrecPErColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.EccRolPrecPErColumn), value, Me.dtIMP_072.EccRolPrecPErColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccRolPrecPEr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.EccRolPrecPErColumn), Me.dtIMP_072.EccRolPrecPErColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntAttNoTrasCons() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.IntAttNoTrasConsColumn), Me.dtIMP_072.IntAttNoTrasConsColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.IntAttNoTrasConsColumn), value, Me.dtIMP_072.IntAttNoTrasConsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IntAttNoTrasCons(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.IntAttNoTrasConsColumn), Me.dtIMP_072.IntAttNoTrasConsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntAttTrasCons() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.IntAttTrasConsColumn), Me.dtIMP_072.IntAttTrasConsColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.IntAttTrasConsColumn), value, Me.dtIMP_072.IntAttTrasConsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IntAttTrasCons(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.IntAttTrasConsColumn), Me.dtIMP_072.IntAttTrasConsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Flags are read with GetFieldShort, which takes no sign argument, so no flag property has
        ''' a bolNegative overload.
        ''' </summary>
        Public Property Int17062016_FlagCorr() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_072.Int17062016_FlagCorrColumn), Me.dtIMP_072.Int17062016_FlagCorrColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me(Me.dtIMP_072.Int17062016_FlagCorrColumn), value, Me.dtIMP_072.Int17062016_FlagCorrColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This Decimal amount is stored apart from Int17062016_FlagCorr, and neither setter
        ''' touches the other column.
        ''' </summary>
        Public Property Int17062016_Corr() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.Int17062016_CorrColumn), Me.dtIMP_072.Int17062016_CorrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.Int17062016_CorrColumn), value, Me.dtIMP_072.Int17062016_CorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Int17062016_Corr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.Int17062016_CorrColumn), Me.dtIMP_072.Int17062016_CorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F122_ROLRes() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.F122_ROLResColumn), Me.dtIMP_072.F122_ROLResColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.F122_ROLResColumn), value, Me.dtIMP_072.F122_ROLResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F122_ROLRes(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.F122_ROLResColumn), Me.dtIMP_072.F122_ROLResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F122_IntPass() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.F122_IntPassColumn), Me.dtIMP_072.F122_IntPassColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.F122_IntPassColumn), value, Me.dtIMP_072.F122_IntPassColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F122_IntPass(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.F122_IntPassColumn), Me.dtIMP_072.F122_IntPassColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F122_IntPassDed() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.F122_IntPassDedColumn), Me.dtIMP_072.F122_IntPassDedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.F122_IntPassDedColumn), value, Me.dtIMP_072.F122_IntPassDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F122_IntPassDed(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.F122_IntPassDedColumn), Me.dtIMP_072.F122_IntPassDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F122_Ecc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.F122_EccColumn), Me.dtIMP_072.F122_EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_072.F122_EccColumn), value, Me.dtIMP_072.F122_EccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F122_Ecc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_072.F122_EccColumn), Me.dtIMP_072.F122_EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This flag is stored apart from F122_IntPassDed; setting one leaves the other unchanged.
        ''' </summary>
        Public Property F122_IntPassDed_Flag() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_072.F122_IntPassDed_FlagColumn), Me.dtIMP_072.F122_IntPassDed_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me(Me.dtIMP_072.F122_IntPassDed_FlagColumn), value, Me.dtIMP_072.F122_IntPassDed_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagVarDimVal81() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_072.FlagVarDimVal81Column), Me.dtIMP_072.FlagVarDimVal81Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me(Me.dtIMP_072.FlagVarDimVal81Column), value, Me.dtIMP_072.FlagVarDimVal81Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The code and the amount in VarAumVal67 are stored in separate columns, and each setter
        ''' writes only bridator own column. Assigning one never changes the other, so a caller replacing
        ''' the pair has to assign both.
        ''' </summary>
        Public Property VarAumCod67() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarAumCod67Column), Me.dtIMP_072.VarAumCod67Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_072.VarAumCod67Column), value, Me.dtIMP_072.VarAumCod67Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' From here on the amounts are Long, not Decimal like the carry-forwards above. A Decimal
        ''' has to be converted before it is assigned, and CLng rounds halves to even: CLng(2.5D)
        ''' gives 2 and CLng(3.5D) gives 4.
        ''' </summary>
        Public Property VarAumVal67() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarAumVal67Column), Me.dtIMP_072.VarAumVal67Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_072.VarAumVal67Column), value, Me.dtIMP_072.VarAumVal67Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal67(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarAumVal67Column), Me.dtIMP_072.VarAumVal67Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' As with the 67 pair, this code and VarAumVal68 are separate columns, and each setter
        ''' writes only bridator own.
        ''' </summary>
        Public Property VarAumCod68() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarAumCod68Column), Me.dtIMP_072.VarAumCod68Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_072.VarAumCod68Column), value, Me.dtIMP_072.VarAumCod68Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal68() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarAumVal68Column), Me.dtIMP_072.VarAumVal68Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_072.VarAumVal68Column), value, Me.dtIMP_072.VarAumVal68Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal68(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarAumVal68Column), Me.dtIMP_072.VarAumVal68Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This code and VarDimVal85 are separate columns. Only the amount has a bolNegative
        ''' overload; the code is a String read through GetFieldString.
        ''' </summary>
        Public Property VarDimCod85() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod85Column), Me.dtIMP_072.VarDimCod85Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_072.VarDimCod85Column), value, Me.dtIMP_072.VarDimCod85Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal85() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal85Column), Me.dtIMP_072.VarDimVal85Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_072.VarDimVal85Column), value, Me.dtIMP_072.VarDimVal85Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal85(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal85Column), Me.dtIMP_072.VarDimVal85Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AV_ImpSostC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_ImpSostC1Column), Me.dtIMP_072.AV_ImpSostC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_072.AV_ImpSostC1Column), value, Me.dtIMP_072.AV_ImpSostC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AV_ImpSostC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_ImpSostC1Column), Me.dtIMP_072.AV_ImpSostC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AV_ImpSostTrust() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_ImpSostTrustColumn), Me.dtIMP_072.AV_ImpSostTrustColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_072.AV_ImpSostTrustColumn), value, Me.dtIMP_072.AV_ImpSostTrustColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AV_ImpSostTrust(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_ImpSostTrustColumn), Me.dtIMP_072.AV_ImpSostTrustColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SvalCredPrec_Bil() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.SvalCredPrec_BilColumn), Me.dtIMP_072.SvalCredPrec_BilColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_072.SvalCredPrec_BilColumn), value, Me.dtIMP_072.SvalCredPrec_BilColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SvalCredPrec_Bil(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.SvalCredPrec_BilColumn), Me.dtIMP_072.SvalCredPrec_BilColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This column has only the plain accessor, so bridator reads always pass False.
        ''' SvalCredPrec_Bil also has a bolNegative overload.
        ''' </summary>
        Public Property SvalCredPrec_Fisc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.SvalCredPrec_FiscColumn), Me.dtIMP_072.SvalCredPrec_FiscColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_072.SvalCredPrec_FiscColumn), value, Me.dtIMP_072.SvalCredPrec_FiscColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
