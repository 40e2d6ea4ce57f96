Option Explicit On
Option Infer Off
Option Strict On
Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_031 : Inherits DataSetBase

  Partial Public Class _750_031Row : Inherits DataRowBase

    ''' <summary>
    ''' String fields go through GetFieldString, which takes no sign flag and so has no overload.
    ''' </summary>
    Public Property EC18_Bar As String
      Get
        EC18_Bar = MyBase.GetFieldString(Me(dt750_031.EC18_BarColumn), dt750_031.EC18_BarColumn.ColumnName)
      End Get
      Set(Value As String)
        MyBase.SetField(Me(dt750_031.EC18_BarColumn), Value, dt750_031.EC18_BarColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The parameterless Decimal getters always pass False as the sign flag. To pass True, use the
    ''' read-only overload of the same name.
    ''' </summary>
    Public Property ImpoBeniCedDiCui As Decimal
      Get
        ImpoBeniCedDiCui = MyBase.GetFieldDec(Me(dt750_031.ImpoBeniCedDiCuiColumn), dt750_031.ImpoBeniCedDiCuiColumn.ColumnName, False)
      End Get
      Set(Value As Decimal)
        MyBase.SetField(Me(dt750_031.ImpoBeniCedDiCuiColumn), Value, dt750_031.ImpoBeniCedDiCuiColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' This read-only overload forwards the caller's flag to GetFieldDec and has no setter, so
    ''' writes still go through the parameterless property. ImpSostCorr, ImpSostIres and
    ''' DiCuiRidRate follow the same pattern.
    ''' </summary>
    Public ReadOnly Property ImpoBeniCedDiCui(bolNegative As Boolean) As Decimal
      Get
        ImpoBeniCedDiCui = MyBase.GetFieldDec(Me(dt750_031.ImpoBeniCedDiCuiColumn), dt750_031.ImpoBeniCedDiCuiColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property ImpSostCorr As Decimal
      Get
        ImpSostCorr = MyBase.GetFieldDec(Me(dt750_031.ImpSostCorrColumn), dt750_031.ImpSostCorrColumn.ColumnName, False)
      End Get
      Set(Value As Decimal)
        MyBase.SetField(Me(dt750_031.ImpSostCorrColumn), Value, dt750_031.ImpSostCorrColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property ImpSostCorr(bolNegative As Boolean) As Decimal
      Get
        ImpSostCorr = MyBase.GetFieldDec(Me(dt750_031.ImpSostCorrColumn), dt750_031.ImpSostCorrColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property ImpSostIres As Decimal
      Get
        ImpSostIres = MyBase.GetFieldDec(Me(dt750_031.ImpSostIresColumn), dt750_031.ImpSostIresColumn.ColumnName, False)
      End Get
      Set(Value As Decimal)
        MyBase.SetField(Me(dt750_031.ImpSostIresColumn), Value, dt750_031.ImpSostIresColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property ImpSostIres(bolNegative As Boolean) As Decimal
      Get
        ImpSostIres = MyBase.GetFieldDec(Me(dt750_031.ImpSostIresColumn), dt750_031.ImpSostIresColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property DiCuiRidRate As Decimal
      Get
        DiCuiRidRate = MyBase.GetFieldDec(Me(dt750_031.DiCuiRidRateColumn), dt750_031.DiCuiRidRateColumn.ColumnName, False)
      End Get
      Set(Value As Decimal)
        MyBase.SetField(Me(dt750_031.DiCuiRidRateColumn), Value, dt750_031.DiCuiRidRateColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property DiCuiRidRate(bolNegative As Boolean) As Decimal
      Get
        DiCuiRidRate = MyBase.GetFieldDec(Me(dt750_031.DiCuiRidRateColumn), dt750_031.DiCuiRidRateColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property ForzaQuadro As String
      Get
        ForzaQuadro = MyBase.GetFieldString(Me(dt750_031.ForzaQuadroColumn), dt750_031.ForzaQuadroColumn.ColumnName)
      End Get
      Set(Value As String)
        MyBase.SetField(Me(dt750_031.ForzaQuadroColumn), Value, dt750_031.ForzaQuadroColumn.ColumnName)
      End Set
    End Property
    Public Property Sys_NumArc As String
      Get
        Sys_NumArc = MyBase.GetFieldString(Me(dt750_031.Sys_NumArcColumn), dt750_031.Sys_NumArcColumn.ColumnName)
      End Get
      Set(Value As String)
        MyBase.SetField(Me(dt750_031.Sys_NumArcColumn), Value, dt750_031.Sys_NumArcColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Integer fields go through GetFieldInt and, unlike the amounts, have no flagged overload.
    ''' </summary>
    Public Property Sys_Identity As Integer
      Get
        Sys_Identity = MyBase.GetFieldInt(Me(dt750_031.Sys_IdentityColumn), dt750_031.Sys_IdentityColumn.ColumnName)
      End Get
      Set(Value As Integer)
        MyBase.SetField(Me(dt750_031.Sys_IdentityColumn), Value, dt750_031.Sys_IdentityColumn.ColumnName)
      End Set
    End Property
    Public Property Sys_NumDic As Integer
      Get
        Sys_NumDic = MyBase.GetFieldInt(Me(dt750_031.Sys_NumDicColumn), dt750_031.Sys_NumDicColumn.ColumnName)
      End Get
      Set(Value As Integer)
        MyBase.SetField(Me(dt750_031.Sys_NumDicColumn), Value, dt750_031.Sys_NumDicColumn.ColumnName)
      End Set
    End Property
  End Class
End Class
