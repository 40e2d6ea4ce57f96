Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property S45Rend(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RendColumn), dt750_027.S45RendColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45DaRV() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45DaRVColumn), dt750_027.S45DaRVColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45DaRVColumn), value, Me.dt750_027.S45DaRVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45DaRV(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45DaRVColumn), dt750_027.S45DaRVColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45TotRendAttr() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45TotRendAttrColumn), dt750_027.S45TotRendAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45TotRendAttrColumn), value, Me.dt750_027.S45TotRendAttrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45TotRendAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45TotRendAttrColumn), dt750_027.S45TotRendAttrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45RendTot() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RendTotColumn), dt750_027.S45RendTotColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45RendTotColumn), value, Me.dt750_027.S45RendTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45RendTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RendTotColumn), dt750_027.S45RendTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45EccCreIrap() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45EccCreIrapColumn), dt750_027.S45EccCreIrapColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45EccCreIrapColumn), value, Me.dt750_027.S45EccCreIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45EccCreIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45EccCreIrapColumn), dt750_027.S45EccCreIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45EccAttr() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45EccAttrColumn), dt750_027.S45EccAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45EccAttrColumn), value, Me.dt750_027.S45EccAttrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45EccAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45EccAttrColumn), dt750_027.S45EccAttrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45RecACEInn() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RecACEInnColumn), dt750_027.S45RecACEInnColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45RecACEInnColumn), value, Me.dt750_027.S45RecACEInnColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45RecACEInn(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RecACEInnColumn), dt750_027.S45RecACEInnColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45ParIva() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_027.S45ParIvaColumn), dt750_027.S45ParIvaColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(MyBase.Item(Me.dt750_027.S45ParIvaColumn), value, Me.dt750_027.S45ParIvaColumn.ColumnName)
            End Set
        End Property
        Public Property S46c1() As Short
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_027.S46c1Column), dt750_027.S46c1Column.ColumnName)
            End Get
            Set(value As Short)
                If "0|1|2".Contains(value.ToString) Then
                    SetField(Of Short)(MyBase.Item(Me.dt750_027.S46c1Column), value, Me.dt750_027.S46c1Column.ColumnName)
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S46c1 della tabella 750_027", value.ToString))
                End If
            End Set
        End Property
        Public Property S46c2() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c2Column), dt750_027.S46c2Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c2Column), value, Me.dt750_027.S46c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c2Column), dt750_027.S46c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c3() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c3Column), dt750_027.S46c3Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c3Column), value, Me.dt750_027.S46c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c3Column), dt750_027.S46c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c4() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c4Column), dt750_027.S46c4Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c4Column), value, Me.dt750_027.S46c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c4Column), dt750_027.S46c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c5() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c5Column), dt750_027.S46c5Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c5Column), value, Me.dt750_027.S46c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c5Column), dt750_027.S46c5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c6() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c6Column), dt750_027.S46c6Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c6Column), value, Me.dt750_027.S46c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c6Column), dt750_027.S46c6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c7() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c7Column), dt750_027.S46c7Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c7Column), value, Me.dt750_027.S46c7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c7Column), dt750_027.S46c7Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c8() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c8Column), dt750_027.S46c8Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c8Column), value, Me.dt750_027.S46c8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c8(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c8Column), dt750_027.S46c8Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c9() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c9Column), dt750_027.S46c9Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c9Column), value, Me.dt750_027.S46c9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c9Column), dt750_027.S46c9Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c10() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c10Column), dt750_027.S46c10Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c10Column), value, Me.dt750_027.S46c10Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c10Column), dt750_027.S46c10Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c11() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c11Column), dt750_027.S46c11Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c11Column), value, Me.dt750_027.S46c11Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c11Column), dt750_027.S46c11Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RJ_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RJ_DedACEColumn), dt750_027.RJ_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RJ_DedACEColumn), value, Me.dt750_027.RJ_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RJ_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RJ_DedACEColumn), dt750_027.RJ_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RF_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RF_DedACEColumn), dt750_027.RF_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RF_DedACEColumn), value, Me.dt750_027.RF_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RF_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RF_DedACEColumn), dt750_027.RF_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RG_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RG_DedACEColumn), dt750_027.RG_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RG_DedACEColumn), value, Me.dt750_027.RG_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RG_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RG_DedACEColumn), dt750_027.RG_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RH_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RH_DedACEColumn), dt750_027.RH_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RH_DedACEColumn), value, Me.dt750_027.RH_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RH_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RH_DedACEColumn), dt750_027.RH_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RD_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RD_DedACEColumn), dt750_027.RD_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RD_DedACEColumn), value, Me.dt750_027.RD_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RD_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RD_DedACEColumn), dt750_027.RD_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
