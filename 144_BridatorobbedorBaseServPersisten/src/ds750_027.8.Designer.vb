Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property Perd_Lim_Prov_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_Prov_IresColumn), Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_Prov_IresColumn), value, Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_Prov_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_Prov_IresColumn), Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_J_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_J_IresColumn), Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_J_IresColumn), value, Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_J_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_J_IresColumn), Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_F_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_F_IresColumn), Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_F_IresColumn), value, Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_F_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_F_IresColumn), Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_G_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_G_IresColumn), Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_G_IresColumn), value, Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_G_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_G_IresColumn), Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_D_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_D_IresColumn), Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_D_IresColumn), value, Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_D_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_D_IresColumn), Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_H_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_H_IresColumn), Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_H_IresColumn), value, Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_H_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_H_IresColumn), Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_Res_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_Res_IresColumn), Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_Res_IresColumn), value, Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_Res_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_Res_IresColumn), Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_Prov_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_Prov_IresColumn), Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_Prov_IresColumn), value, Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_Prov_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_Prov_IresColumn), Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_J_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_J_IresColumn), Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_J_IresColumn), value, Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_J_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_J_IresColumn), Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_F_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_F_IresColumn), Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_F_IresColumn), value, Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_F_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_F_IresColumn), Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_G_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_G_IresColumn), Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_G_IresColumn), value, Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_G_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_G_IresColumn), Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_D_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_D_IresColumn), Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_D_IresColumn), value, Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_D_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_D_IresColumn), Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_H_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_H_IresColumn), Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_H_IresColumn), value, Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_H_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_H_IresColumn), Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_Res_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_Res_IresColumn), Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_Res_IresColumn), value, Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_Res_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_Res_IresColumn), Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite1_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite1_IresColumn), Me.dt750_027.TotPerdite1_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite1_IresColumn), value, Me.dt750_027.TotPerdite1_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite1_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite1_IresColumn), Me.dt750_027.TotPerdite1_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite2_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite2_IresColumn), Me.dt750_027.TotPerdite2_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite2_IresColumn), value, Me.dt750_027.TotPerdite2_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite2_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite2_IresColumn), Me.dt750_027.TotPerdite2_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite3_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite3_IresColumn), Me.dt750_027.TotPerdite3_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite3_IresColumn), value, Me.dt750_027.TotPerdite3_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite3_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite3_IresColumn), Me.dt750_027.TotPerdite3_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite4_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite4_IresColumn), Me.dt750_027.TotPerdite4_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite4_IresColumn), value, Me.dt750_027.TotPerdite4_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite4_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite4_IresColumn), Me.dt750_027.TotPerdite4_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite5_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite5_IresColumn), Me.dt750_027.TotPerdite5_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite5_IresColumn), value, Me.dt750_027.TotPerdite5_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite5_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite5_IresColumn), Me.dt750_027.TotPerdite5_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite6_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite6_IresColumn), Me.dt750_027.TotPerdite6_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite6_IresColumn), value, Me.dt750_027.TotPerdite6_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite6_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite6_IresColumn), Me.dt750_027.TotPerdite6_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite7_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite7_IresColumn), Me.dt750_027.TotPerdite7_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite7_IresColumn), value, Me.dt750_027.TotPerdite7_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite7_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite7_IresColumn), Me.dt750_027.TotPerdite7_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
