Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_085
    Inherits DataSetBase


    Partial Public Class _750_085Row
        Inherits DataRowBase

#Region "Colonne di tabella"


        ''' <summary>
        ''' Each accessor passes the column's name to the base helpers together with the cell.
        ''' Renaming a column on the table changes what these calls receive.
        ''' </summary>
        Public Property V52c3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c3Column), Me.dt750_085.V52c3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c3Column), value, Me.dt750_085.V52c3Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The plain getter is the same read as the overload below with bolNegative set to False.
        ''' </summary>
        Public Property V52c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c4Column), Me.dt750_085.V52c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c4Column), value, Me.dt750_085.V52c4Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that forwards bolNegative to GetFieldlong. It has no setter, so
        ''' writes always go through the plain property.
        ''' </summary>
        Public ReadOnly Property V52c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c4Column), Me.dt750_085.V52c4Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V52c5() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c5Column), Me.dt750_085.V52c5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c5Column), value, Me.dt750_085.V52c5Column.ColumnName)
            End Set
        End Property


        Public Property V52c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c6Column), Me.dt750_085.V52c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c6Column), value, Me.dt750_085.V52c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V52c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c6Column), Me.dt750_085.V52c6Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The _2 fields mirror V52c1 to V52c6 and use the same String and Long types as their
        ''' counterparts.
        ''' </summary>
        Public Property V52c1_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c1_2Column), Me.dt750_085.V52c1_2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c1_2Column), value, Me.dt750_085.V52c1_2Column.ColumnName)
            End Set
        End Property


        Public Property V52c2_2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c2_2Column), Me.dt750_085.V52c2_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c2_2Column), value, Me.dt750_085.V52c2_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V52c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c2_2Column), Me.dt750_085.V52c2_2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V52c3_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c3_2Column), Me.dt750_085.V52c3_2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c3_2Column), value, Me.dt750_085.V52c3_2Column.ColumnName)
            End Set
        End Property


        Public Property V52c4_2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c4_2Column), Me.dt750_085.V52c4_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c4_2Column), value, Me.dt750_085.V52c4_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V52c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c4_2Column), Me.dt750_085.V52c4_2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V52c5_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V52c5_2Column), Me.dt750_085.V52c5_2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V52c5_2Column), value, Me.dt750_085.V52c5_2Column.ColumnName)
            End Set
        End Property


        Public Property V52c6_2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c6_2Column), Me.dt750_085.V52c6_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V52c6_2Column), value, Me.dt750_085.V52c6_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V52c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V52c6_2Column), Me.dt750_085.V52c6_2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V53c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V53c1Column), Me.dt750_085.V53c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V53c1Column), value, Me.dt750_085.V53c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V53c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V53c1Column), Me.dt750_085.V53c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V53c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V53c2Column), Me.dt750_085.V53c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_085.V53c2Column), value, Me.dt750_085.V53c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V53c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_085.V53c2Column), Me.dt750_085.V53c2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V54_CodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V54_CodFisColumn), Me.dt750_085.V54_CodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V54_CodFisColumn), value, Me.dt750_085.V54_CodFisColumn.ColumnName)
            End Set
        End Property


        Public Property V54_Denom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V54_DenomColumn), Me.dt750_085.V54_DenomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V54_DenomColumn), value, Me.dt750_085.V54_DenomColumn.ColumnName)
            End Set
        End Property


        Public Property V55_Codif() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_CodifColumn), Me.dt750_085.V55_CodifColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_CodifColumn), value, Me.dt750_085.V55_CodifColumn.ColumnName)
            End Set
        End Property


        Public Property V55_Descr() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_DescrColumn), Me.dt750_085.V55_DescrColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_DescrColumn), value, Me.dt750_085.V55_DescrColumn.ColumnName)
            End Set
        End Property


        Public Property V55_Mod() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_ModColumn), Me.dt750_085.V55_ModColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_ModColumn), value, Me.dt750_085.V55_ModColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The year is kept as text, so nothing here parses or checks it as a number.
        ''' </summary>
        Public Property V55_Anno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_AnnoColumn), Me.dt750_085.V55_AnnoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_AnnoColumn), value, Me.dt750_085.V55_AnnoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The date is stored as a String. No date parsing or format check happens in this
        ''' accessor.
        ''' </summary>
        Public Property V55_Data() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V55_DataColumn), Me.dt750_085.V55_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.V55_DataColumn), value, Me.dt750_085.V55_DataColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Decimal amount field. As with the Long fields, the plain getter passes False for
        ''' bolNegative.
        ''' </summary>
        Public Property V56() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_085.V56Column), Me.dt750_085.V56Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_085.V56Column), value, Me.dt750_085.V56Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Signed read of the amount. It forwards bolNegative to GetFieldDec in the same way as the
        ''' Long overloads.
        ''' </summary>
        Public ReadOnly Property V56(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_085.V56Column), Me.dt750_085.V56Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Origin field, limited to 0 or 1 when it is set through this property.
        ''' </summary>
        Public Property Provenienza() As Short
            Get
                ' The getter does no range check. A value put into the column some other way than
                ' through this setter is returned as it is.
                Return Me.GetFieldShort(Me(Me.dt750_085.ProvenienzaColumn), Me.dt750_085.ProvenienzaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Rejects any value other than 0 and 1. The test is a substring match on "0|1": 0
                ' gives "0" and 1 gives "1", which both match, while 10 gives "10" and -1 gives
                ' "-1", which do not.
                If "0|1".Contains(value.ToString) = False Then
                    ' On rejection a modal message box is shown, the stored value stays as it was
                    ' and no exception reaches the caller. A caller cannot tell from the call
                    ' alone whether the assignment took effect.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_085", value.ToString))
                Else
                    ' Only values that pass the check above are written, so this setter never
                    ' stores anything outside 0 and 1.
                    Me.SetField(Me(Me.dt750_085.ProvenienzaColumn), value, Me.dt750_085.ProvenienzaColumn.ColumnName)
                End If
            End Set
        End Property


        Public Property ProCodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.ProCodFisColumn), Me.dt750_085.ProCodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.ProCodFisColumn), value, Me.dt750_085.ProCodFisColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Unlike Provenienza, this Short field is written without any check on bridator value.
        ''' </summary>
        Public Property ProStato() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_085.ProStatoColumn), Me.dt750_085.ProStatoColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dt750_085.ProStatoColumn), value, Me.dt750_085.ProStatoColumn.ColumnName)
            End Set
        End Property


        Public Property V22() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_085.V22Column), Me.dt750_085.V22Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_085.V22Column), value, Me.dt750_085.V22Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property V22(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_085.V22Column), Me.dt750_085.V22Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.Sys_NumArcColumn), Me.dt750_085.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_085.Sys_NumArcColumn), value, Me.dt750_085.Sys_NumArcColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Sys_ fields use GetFieldInt and have no signed overload.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_085.Sys_IdentityColumn), Me.dt750_085.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(Me.dt750_085.Sys_IdentityColumn), value, Me.dt750_085.Sys_IdentityColumn.ColumnName)
            End Set
        End Property


        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_085.Sys_NumDicColumn), Me.dt750_085.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(Me.dt750_085.Sys_NumDicColumn), value, Me.dt750_085.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class


End Class
