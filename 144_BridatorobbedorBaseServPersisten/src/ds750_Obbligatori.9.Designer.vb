Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        Public Property Perd_Lim_Prov_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_Prov_IresColumn), Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_Prov_IresColumn), value, Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_Prov_IresColumn), Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_J_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_J_IresColumn), Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_J_IresColumn), value, Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_J_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_J_IresColumn), Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_F_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_F_IresColumn), Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_F_IresColumn), value, Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_F_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_F_IresColumn), Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_G_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_G_IresColumn), Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_G_IresColumn), value, Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_G_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_G_IresColumn), Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_D_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_D_IresColumn), Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_D_IresColumn), value, Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_D_IresColumn), Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_H_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_H_IresColumn), Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_H_IresColumn), value, Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_H_IresColumn), Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_Res_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_Res_IresColumn), Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_Res_IresColumn), value, Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_Res_IresColumn), Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_Prov_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_Prov_IresColumn), Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_Prov_IresColumn), value, Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_Prov_IresColumn), Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_J_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_J_IresColumn), Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_J_IresColumn), value, Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_J_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_J_IresColumn), Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_F_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_F_IresColumn), Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_F_IresColumn), value, Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_F_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_F_IresColumn), Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_G_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_G_IresColumn), Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_G_IresColumn), value, Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_G_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_G_IresColumn), Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_D_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_D_IresColumn), Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_D_IresColumn), value, Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_D_IresColumn), Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_H_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_H_IresColumn), Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_H_IresColumn), value, Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_H_IresColumn), Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_Res_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_Res_IresColumn), Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_Res_IresColumn), value, Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_Res_IresColumn), Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite1_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite1_IresColumn), Me.dt750_027.TotPerdite1_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite1_IresColumn), value, Me.dt750_027.TotPerdite1_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite1_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite1_IresColumn), Me.dt750_027.TotPerdite1_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite2_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite2_IresColumn), Me.dt750_027.TotPerdite2_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite2_IresColumn), value, Me.dt750_027.TotPerdite2_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite2_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite2_IresColumn), Me.dt750_027.TotPerdite2_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite3_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite3_IresColumn), Me.dt750_027.TotPerdite3_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite3_IresColumn), value, Me.dt750_027.TotPerdite3_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite3_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite3_IresColumn), Me.dt750_027.TotPerdite3_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite4_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite4_IresColumn), Me.dt750_027.TotPerdite4_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite4_IresColumn), value, Me.dt750_027.TotPerdite4_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite4_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite4_IresColumn), Me.dt750_027.TotPerdite4_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite5_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite5_IresColumn), Me.dt750_027.TotPerdite5_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite5_IresColumn), value, Me.dt750_027.TotPerdite5_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite5_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite5_IresColumn), Me.dt750_027.TotPerdite5_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite6_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite6_IresColumn), Me.dt750_027.TotPerdite6_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite6_IresColumn), value, Me.dt750_027.TotPerdite6_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite6_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite6_IresColumn), Me.dt750_027.TotPerdite6_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite7_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite7_IresColumn), Me.dt750_027.TotPerdite7_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite7_IresColumn), value, Me.dt750_027.TotPerdite7_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite7_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite7_IresColumn), Me.dt750_027.TotPerdite7_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
