Option Strict Off
Option Explicit On

Partial Public Class ds750_085
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_085Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property V32c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V32c1Column), dt750_085.V32c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V32c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V32c1Column.ColumnName)
                Me(Me.dt750_085.V32c1Column) = objVariant
            End Set
        End Property
        
        Public Property V32c2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_085.V32c2Column), dt750_085.V32c2Column.ColumnName)
            End Get
            Set
                If Not ("0|1|2".Contains(value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V32c2 della tabella 750_085", value.ToString()), MsgBoxStyle.OkOnly)
                Else
                    Dim objVariant As Object
                    objVariant = Me(Me.dt750_085.V32c2Column)
                    Me.SetField(Of Short)(objVariant, value, dt750_085.V32c2Column.ColumnName)
                    Me(Me.dt750_085.V32c2Column) = objVariant
                End If
            End Set
        End Property
        
        Public ReadOnly Property V32c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V32c3Column), dt750_085.V32c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V32c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V32c3Column), dt750_085.V32c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V32c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V32c3Column.ColumnName)
                Me(Me.dt750_085.V32c3Column) = objVariant
            End Set
        End Property
        
        Public Property V33c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V33c1Column), dt750_085.V33c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V33c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V33c1Column.ColumnName)
                Me(Me.dt750_085.V33c1Column) = objVariant
            End Set
        End Property
        
        Public Property V33c2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_085.V33c2Column), dt750_085.V33c2Column.ColumnName)
            End Get
            Set
                If Not ("0|1|2".Contains(value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V33c2 della tabella 750_085", value.ToString()), MsgBoxStyle.OkOnly)
                Else
                    Dim objVariant As Object
                    objVariant = Me(Me.dt750_085.V33c2Column)
                    Me.SetField(Of Short)(objVariant, value, dt750_085.V33c2Column.ColumnName)
                    Me(Me.dt750_085.V33c2Column) = objVariant
                End If
            End Set
        End Property
        
        Public ReadOnly Property V33c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V33c3Column), dt750_085.V33c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V33c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V33c3Column), dt750_085.V33c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V33c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V33c3Column.ColumnName)
                Me(Me.dt750_085.V33c3Column) = objVariant
            End Set
        End Property
        
        Public Property V34c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V34c1Column), dt750_085.V34c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V34c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V34c1Column.ColumnName)
                Me(Me.dt750_085.V34c1Column) = objVariant
            End Set
        End Property
        
        Public Property V34c2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_085.V34c2Column), dt750_085.V34c2Column.ColumnName)
            End Get
            Set
                If Not ("0|1|2".Contains(value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V34c2 della tabella 750_085", value.ToString()), MsgBoxStyle.OkOnly)
                Else
                    Dim objVariant As Object
                    objVariant = Me(Me.dt750_085.V34c2Column)
                    Me.SetField(Of Short)(objVariant, value, dt750_085.V34c2Column.ColumnName)
                    Me(Me.dt750_085.V34c2Column) = objVariant
                End If
            End Set
        End Property
        
        Public ReadOnly Property V34c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V34c3Column), dt750_085.V34c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V34c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V34c3Column), dt750_085.V34c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V34c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V34c3Column.ColumnName)
                Me(Me.dt750_085.V34c3Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V35c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V35c2Column), dt750_085.V35c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V35c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V35c2Column), dt750_085.V35c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V35c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V35c2Column.ColumnName)
                Me(Me.dt750_085.V35c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V35c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V35c3Column), dt750_085.V35c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V35c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V35c3Column), dt750_085.V35c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V35c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V35c3Column.ColumnName)
                Me(Me.dt750_085.V35c3Column) = objVariant
            End Set
        End Property
        
        Public Property V36c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V36c1Column), dt750_085.V36c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V36c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V36c1Column.ColumnName)
                Me(Me.dt750_085.V36c1Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V36c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V36c2Column), dt750_085.V36c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V36c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V36c2Column), dt750_085.V36c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V36c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V36c2Column.ColumnName)
                Me(Me.dt750_085.V36c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V36c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V36c3Column), dt750_085.V36c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V36c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V36c3Column), dt750_085.V36c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V36c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V36c3Column.ColumnName)
                Me(Me.dt750_085.V36c3Column) = objVariant
            End Set
        End Property
        
        Public Property V37c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V37c1Column), dt750_085.V37c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V37c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V37c1Column.ColumnName)
                Me(Me.dt750_085.V37c1Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V37c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V37c2Column), dt750_085.V37c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V37c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V37c2Column), dt750_085.V37c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V37c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V37c2Column.ColumnName)
                Me(Me.dt750_085.V37c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V37c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V37c3Column), dt750_085.V37c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V37c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V37c3Column), dt750_085.V37c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V37c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V37c3Column.ColumnName)
                Me(Me.dt750_085.V37c3Column) = objVariant
            End Set
        End Property
        
        Public Property V38c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V38c1Column), dt750_085.V38c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V38c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V38c1Column.ColumnName)
                Me(Me.dt750_085.V38c1Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V38c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V38c2Column), dt750_085.V38c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V38c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V38c2Column), dt750_085.V38c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V38c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V38c2Column.ColumnName)
                Me(Me.dt750_085.V38c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V38c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V38c3Column), dt750_085.V38c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V38c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V38c3Column), dt750_085.V38c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V38c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V38c3Column.ColumnName)
                Me(Me.dt750_085.V38c3Column) = objVariant
            End Set
        End Property
        
        Public Property V39c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V39c1Column), dt750_085.V39c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V39c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V39c1Column.ColumnName)
                Me(Me.dt750_085.V39c1Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V39c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V39c2Column), dt750_085.V39c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V39c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V39c2Column), dt750_085.V39c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V39c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V39c2Column.ColumnName)
                Me(Me.dt750_085.V39c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V39c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V39c3Column), dt750_085.V39c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V39c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V39c3Column), dt750_085.V39c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V39c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V39c3Column.ColumnName)
                Me(Me.dt750_085.V39c3Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V40Column), dt750_085.V40Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V40() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V40Column), dt750_085.V40Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V40Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V40Column.ColumnName)
                Me(Me.dt750_085.V40Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V41Column), dt750_085.V41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V41() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V41Column), dt750_085.V41Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V41Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V41Column.ColumnName)
                Me(Me.dt750_085.V41Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V42Column), dt750_085.V42Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V42() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V42Column), dt750_085.V42Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V42Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V42Column.ColumnName)
                Me(Me.dt750_085.V42Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V43(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V43Column), dt750_085.V43Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V43() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V43Column), dt750_085.V43Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V43Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V43Column.ColumnName)
                Me(Me.dt750_085.V43Column) = objVariant
            End Set
        End Property
        
    End Class
    
End Class
