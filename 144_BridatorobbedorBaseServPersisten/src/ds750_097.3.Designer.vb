Option Strict Off
Option Explicit On

Partial Public Class ds750_097
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_097Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_097 As _750_097DataTable

        Public Property FLAG() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.FLAGColumn), Me.dt750_097.FLAGColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.FLAGColumn), value, Me.dt750_097.FLAGColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property DatVar() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.DatVarColumn), Me.dt750_097.DatVarColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.DatVarColumn), value, Me.dt750_097.DatVarColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property OraVar() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.OraVarColumn), Me.dt750_097.OraVarColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.OraVarColumn), value, Me.dt750_097.OraVarColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.FlagEditColumn), Me.dt750_097.FlagEditColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.FlagEditColumn), value, Me.dt750_097.FlagEditColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.ChiavePadreDicColumn), Me.dt750_097.ChiavePadreDicColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.ChiavePadreDicColumn), value, Me.dt750_097.ChiavePadreDicColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.ChiavePadreCustomColumn), Me.dt750_097.ChiavePadreCustomColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.ChiavePadreCustomColumn), value, Me.dt750_097.ChiavePadreCustomColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.ChiaveCustomColumn), Me.dt750_097.ChiaveCustomColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.ChiaveCustomColumn), value, Me.dt750_097.ChiaveCustomColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.ChiaveMovColumn), Me.dt750_097.ChiaveMovColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.ChiaveMovColumn), value, Me.dt750_097.ChiaveMovColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property Tipo() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.TipoColumn), Me.dt750_097.TipoColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.TipoColumn), value, Me.dt750_097.TipoColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property KeyDescr() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.KeyDescrColumn), Me.dt750_097.KeyDescrColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.KeyDescrColumn), value, Me.dt750_097.KeyDescrColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property U1c2() As Short
            Get
                With Me
                    Return .GetFieldShort(.Item(Me.dt750_097.U1c2Column), Me.dt750_097.U1c2Column.ColumnName)
                End With
            End Get
            Set(ByVal value As Short)
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna U1c2 della tabella 750_097", value.ToString))
                Else
                    With Me
                        .SetField(Of Short)(.Item(Me.dt750_097.U1c2Column), value, Me.dt750_097.U1c2Column.ColumnName)
                    End With
                End If
            End Set
        End Property

        Public Property Calcolo() As Short
            Get
                With Me
                    Return .GetFieldShort(.Item(Me.dt750_097.CalcoloColumn), Me.dt750_097.CalcoloColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As Short)
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_097", value.ToString))
                Else
                    With Me
                        .SetField(Of Short)(.Item(Me.dt750_097.CalcoloColumn), value, Me.dt750_097.CalcoloColumn.ColumnName)
                    End With
                End If
            End Set
        End Property

        Public Property U1Des() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.U1DesColumn), Me.dt750_097.U1DesColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.U1DesColumn), value, Me.dt750_097.U1DesColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property U2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U2Column), Me.dt750_097.U2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U2Column), value, Me.dt750_097.U2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U2Column), Me.dt750_097.U2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U3() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U3Column), Me.dt750_097.U3Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U3Column), value, Me.dt750_097.U3Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U3(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U3Column), Me.dt750_097.U3Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCui() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiColumn), Me.dt750_097.U5DiCuiColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiColumn), value, Me.dt750_097.U5DiCuiColumn.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCui(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiColumn), Me.dt750_097.U5DiCuiColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCui2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCui2Column), Me.dt750_097.U5DiCui2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCui2Column), value, Me.dt750_097.U5DiCui2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCui2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCui2Column), Me.dt750_097.U5DiCui2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiB2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiB2Column), Me.dt750_097.U5DiCuiB2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiB2Column), value, Me.dt750_097.U5DiCuiB2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiB2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiB2Column), Me.dt750_097.U5DiCuiB2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiC2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiC2Column), Me.dt750_097.U5DiCuiC2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiC2Column), value, Me.dt750_097.U5DiCuiC2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiC2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiC2Column), Me.dt750_097.U5DiCuiC2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiD2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiD2Column), Me.dt750_097.U5DiCuiD2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiD2Column), value, Me.dt750_097.U5DiCuiD2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiD2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiD2Column), Me.dt750_097.U5DiCuiD2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiE2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiE2Column), Me.dt750_097.U5DiCuiE2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiE2Column), value, Me.dt750_097.U5DiCuiE2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiE2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiE2Column), Me.dt750_097.U5DiCuiE2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiF2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiF2Column), Me.dt750_097.U5DiCuiF2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiF2Column), value, Me.dt750_097.U5DiCuiF2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiF2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiF2Column), Me.dt750_097.U5DiCuiF2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5Column), Me.dt750_097.U5Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5Column), value, Me.dt750_097.U5Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5Column), Me.dt750_097.U5Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U6() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U6Column), Me.dt750_097.U6Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U6Column), value, Me.dt750_097.U6Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U6(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U6Column), Me.dt750_097.U6Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U6Prec() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U6PrecColumn), Me.dt750_097.U6PrecColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U6PrecColumn), value, Me.dt750_097.U6PrecColumn.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U6Prec(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U6PrecColumn), Me.dt750_097.U6PrecColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U7Rit() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7RitColumn), Me.dt750_097.U7RitColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U7RitColumn), value, Me.dt750_097.U7RitColumn.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U7Rit(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7RitColumn), Me.dt750_097.U7RitColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U7IvaPerAcc() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7IvaPerAccColumn), Me.dt750_097.U7IvaPerAccColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U7IvaPerAccColumn), value, Me.dt750_097.U7IvaPerAccColumn.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U7IvaPerAcc(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7IvaPerAccColumn), Me.dt750_097.U7IvaPerAccColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U7IvaSal() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7IvaSalColumn), Me.dt750_097.U7IvaSalColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U7IvaSalColumn), value, Me.dt750_097.U7IvaSalColumn.ColumnName)
                End With
            End Set
        End Property
    End Class

End Class
