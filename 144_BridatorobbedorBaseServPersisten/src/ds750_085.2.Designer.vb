Option Strict Off
Option Explicit On

Partial Public Class ds750_085
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_085Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_085 As _750_085DataTable

        Public Property V18_c1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V18_c1Column), Me.dt750_085.V18_c1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V18_c1Column), value, Me.dt750_085.V18_c1Column.ColumnName)
            End Set
        End Property

        Public Property V18_c2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V18_c2Column), Me.dt750_085.V18_c2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V18_c2Column), value, Me.dt750_085.V18_c2Column.ColumnName)
            End Set
        End Property

        Public Property V18_c3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V18_c3Column), Me.dt750_085.V18_c3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V18_c3Column), value, Me.dt750_085.V18_c3Column.ColumnName)
            End Set
        End Property

        Public Property V19_c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c1Column), Me.dt750_085.V19_c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V19_c1Column), value, Me.dt750_085.V19_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V19_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c1Column), Me.dt750_085.V19_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V19_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c2Column), Me.dt750_085.V19_c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V19_c2Column), value, Me.dt750_085.V19_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V19_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c2Column), Me.dt750_085.V19_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V19_c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c3Column), Me.dt750_085.V19_c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V19_c3Column), value, Me.dt750_085.V19_c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V19_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c3Column), Me.dt750_085.V19_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V20() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V20Column), Me.dt750_085.V20Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V20Column), value, Me.dt750_085.V20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V20(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V20Column), Me.dt750_085.V20Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V21() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V21Column), Me.dt750_085.V21Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V21Column), value, Me.dt750_085.V21Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V21(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V21Column), Me.dt750_085.V21Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V23c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V23c1Column), Me.dt750_085.V23c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V23c1Column), value, Me.dt750_085.V23c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V23c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V23c1Column), Me.dt750_085.V23c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V23c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V23c2Column), Me.dt750_085.V23c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V23c2Column), value, Me.dt750_085.V23c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V23c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V23c2Column), Me.dt750_085.V23c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V24c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V24c1Column), Me.dt750_085.V24c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V24c1Column), value, Me.dt750_085.V24c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V24c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V24c1Column), Me.dt750_085.V24c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V24c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V24c2Column), Me.dt750_085.V24c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V24c2Column), value, Me.dt750_085.V24c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V24c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V24c2Column), Me.dt750_085.V24c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V25c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V25c1Column), Me.dt750_085.V25c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V25c1Column), value, Me.dt750_085.V25c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V25c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V25c1Column), Me.dt750_085.V25c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V25c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V25c2Column), Me.dt750_085.V25c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V25c2Column), value, Me.dt750_085.V25c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V25c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V25c2Column), Me.dt750_085.V25c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V26_CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V26_CodFisColumn), Me.dt750_085.V26_CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V26_CodFisColumn), value, Me.dt750_085.V26_CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property V26_Denom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V26_DenomColumn), Me.dt750_085.V26_DenomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V26_DenomColumn), value, Me.dt750_085.V26_DenomColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Codif() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_CodifColumn), Me.dt750_085.V27_CodifColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_CodifColumn), value, Me.dt750_085.V27_CodifColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Descr() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_DescrColumn), Me.dt750_085.V27_DescrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_DescrColumn), value, Me.dt750_085.V27_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Mod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_ModColumn), Me.dt750_085.V27_ModColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_ModColumn), value, Me.dt750_085.V27_ModColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Anno() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_AnnoColumn), Me.dt750_085.V27_AnnoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_AnnoColumn), value, Me.dt750_085.V27_AnnoColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Data() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_DataColumn), Me.dt750_085.V27_DataColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_DataColumn), value, Me.dt750_085.V27_DataColumn.ColumnName)
            End Set
        End Property

        Public Property V28() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_085.V28Column), Me.dt750_085.V28Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V28Column), value, Me.dt750_085.V28Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_085.V28Column), Me.dt750_085.V28Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V29c2() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_085.V29c2Column), Me.dt750_085.V29c2Column.ColumnName)
            End Get
            Set
                If ("0|1|2|3".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V29c2 della tabella 750_085", value.ToString))
                    Exit Property
                End If

                MyBase.SetField(Me(Me.dt750_085.V29c2Column), value, Me.dt750_085.V29c2Column.ColumnName)
            End Set
        End Property

        Public Property V29c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V29c3Column), Me.dt750_085.V29c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V29c3Column), value, Me.dt750_085.V29c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V29c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V29c3Column), Me.dt750_085.V29c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V30c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V30c3Column), Me.dt750_085.V30c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V30c3Column), value, Me.dt750_085.V30c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V30c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V30c3Column), Me.dt750_085.V30c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V31c1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V31c1Column), Me.dt750_085.V31c1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V31c1Column), value, Me.dt750_085.V31c1Column.ColumnName)
            End Set
        End Property

        Public Property V31c2() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_085.V31c2Column), Me.dt750_085.V31c2Column.ColumnName)
            End Get
            Set
                If ("0|1|2".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V31c2 della tabella 750_085", value.ToString))
                    Exit Property
                End If

                MyBase.SetField(Me(Me.dt750_085.V31c2Column), value, Me.dt750_085.V31c2Column.ColumnName)
            End Set
        End Property

        Public Property V31c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V31c3Column), Me.dt750_085.V31c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V31c3Column), value, Me.dt750_085.V31c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V31c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V31c3Column), Me.dt750_085.V31c3Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
