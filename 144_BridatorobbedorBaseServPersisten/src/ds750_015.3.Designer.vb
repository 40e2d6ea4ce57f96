Partial Public Class ds750_015
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_015Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Overloads Property C_22_24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_24Column), Me.dt750_015.C_22_24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_22_24Column), value, Me.dt750_015.C_22_24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_22_24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_24Column), Me.dt750_015.C_22_24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_22_25() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_25Column), Me.dt750_015.C_22_25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_22_25Column), value, Me.dt750_015.C_22_25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_22_25(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_25Column), Me.dt750_015.C_22_25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_22_26() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_26Column), Me.dt750_015.C_22_26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_22_26Column), value, Me.dt750_015.C_22_26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_22_26(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_26Column), Me.dt750_015.C_22_26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_23() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_23Column), Me.dt750_015.C_23_23Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_23Column), value, Me.dt750_015.C_23_23Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_23(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_23Column), Me.dt750_015.C_23_23Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_24Column), Me.dt750_015.C_23_24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_24Column), value, Me.dt750_015.C_23_24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_24Column), Me.dt750_015.C_23_24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_25() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_25Column), Me.dt750_015.C_23_25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_25Column), value, Me.dt750_015.C_23_25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_25(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_25Column), Me.dt750_015.C_23_25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_26() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_26Column), Me.dt750_015.C_23_26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_26Column), value, Me.dt750_015.C_23_26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_26(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_26Column), Me.dt750_015.C_23_26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_27() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_27Column), Me.dt750_015.C_23_27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_27Column), value, Me.dt750_015.C_23_27Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_27(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_27Column), Me.dt750_015.C_23_27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_24Column), Me.dt750_015.C_24_24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_24Column), value, Me.dt750_015.C_24_24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_24Column), Me.dt750_015.C_24_24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_25() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_25Column), Me.dt750_015.C_24_25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_25Column), value, Me.dt750_015.C_24_25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_25(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_25Column), Me.dt750_015.C_24_25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_26() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_26Column), Me.dt750_015.C_24_26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_26Column), value, Me.dt750_015.C_24_26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_26(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_26Column), Me.dt750_015.C_24_26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_27() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_27Column), Me.dt750_015.C_24_27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_27Column), value, Me.dt750_015.C_24_27Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_27(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_27Column), Me.dt750_015.C_24_27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_28() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_28Column), Me.dt750_015.C_24_28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_28Column), value, Me.dt750_015.C_24_28Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_28Column), Me.dt750_015.C_24_28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_23() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_23Column), Me.dt750_015.C_Tot_23Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_23Column), value, Me.dt750_015.C_Tot_23Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_23(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_23Column), Me.dt750_015.C_Tot_23Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_24Column), Me.dt750_015.C_Tot_24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_24Column), value, Me.dt750_015.C_Tot_24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_24Column), Me.dt750_015.C_Tot_24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_25() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_25Column), Me.dt750_015.C_Tot_25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_25Column), value, Me.dt750_015.C_Tot_25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_25(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_25Column), Me.dt750_015.C_Tot_25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_26() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_26Column), Me.dt750_015.C_Tot_26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_26Column), value, Me.dt750_015.C_Tot_26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_26(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_26Column), Me.dt750_015.C_Tot_26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_27() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_27Column), Me.dt750_015.C_Tot_27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_27Column), value, Me.dt750_015.C_Tot_27Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_27(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_27Column), Me.dt750_015.C_Tot_27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_28() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_28Column), Me.dt750_015.C_Tot_28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_28Column), value, Me.dt750_015.C_Tot_28Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_28Column), Me.dt750_015.C_Tot_28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Annota1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_015.C_Annota1Column), Me.dt750_015.C_Annota1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Annota1Column), value, Me.dt750_015.C_Annota1Column.ColumnName)
            End Set
        End Property
        
        Public Property C_Annota2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_015.C_Annota2Column), Me.dt750_015.C_Annota2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Annota2Column), value, Me.dt750_015.C_Annota2Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property H_ValBeniStr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_015.H_ValBeniStrColumn), Me.dt750_015.H_ValBeniStrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.H_ValBeniStrColumn), value, Me.dt750_015.H_ValBeniStrColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property H_ValBeniStr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_015.H_ValBeniStrColumn), Me.dt750_015.H_ValBeniStrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EsenteIva() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_015.EsenteIvaColumn), Me.dt750_015.EsenteIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.EsenteIvaColumn), value, Me.dt750_015.EsenteIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads Property VolAff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_015.VolAffColumn), Me.dt750_015.VolAffColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.VolAffColumn), value, Me.dt750_015.VolAffColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property VolAff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_015.VolAffColumn), Me.dt750_015.VolAffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
