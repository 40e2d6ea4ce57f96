Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_358
    Inherits DataSetBase

    Partial Public Class _750_358Row
        Inherits DataRowBase


        ''' <summary>
        ''' Each Long column has two members: a read/write property that reads with bolNegative
        ''' False, and a read-only overload taking the flag. A new amount column needs both, each
        ''' naming the same column.
        ''' </summary>
        Public Property G33_ACE_SP() As Long
            Get
                ' The cell is read through the row indexer and passed along with bridator column name.
                ' How an empty or DBNull cell becomes a Long is left to GetFieldlong.
                Return Me.GetFieldlong(Me(Me.dt750_358.G33_ACE_SPColumn), Me.dt750_358.G33_ACE_SPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The type argument fixes what reaches the base helper. If the column's data type
                ' changes, the getter helper, this type argument and the property type must change
                ' together.
                Me.SetField(Of Long)(Me(Me.dt750_358.G33_ACE_SPColumn), Value, Me.dt750_358.G33_ACE_SPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is chosen by bridator argument and forwards bolNegative to GetFieldlong, while
        ''' the parameterless G33_ACE_SP always passes False. It is ReadOnly, so writes go only
        ''' through the parameterless property and the flag never changes what is stored.
        ''' </summary>
        Public ReadOnly Property G33_ACE_SP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G33_ACE_SPColumn), Me.dt750_358.G33_ACE_SPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G34_Reddito_ENC_PF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G34_Reddito_ENC_PFColumn), Me.dt750_358.G34_Reddito_ENC_PFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G34_Reddito_ENC_PFColumn), Value, Me.dt750_358.G34_Reddito_ENC_PFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G34_Reddito_ENC_PF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G34_Reddito_ENC_PFColumn), Me.dt750_358.G34_Reddito_ENC_PFColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' String columns have no bolNegative overload, because GetFieldString takes only the cell
        ''' and the column name.
        ''' </summary>
        Public Property G38_InsusRimanenze() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G38_InsusRimanenzeColumn), Me.dt750_358.G38_InsusRimanenzeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' A string is passed on as given. Any length or format rule for this column is not
                ' enforced here.
                Me.SetField(Of String)(Me(Me.dt750_358.G38_InsusRimanenzeColumn), Value, Me.dt750_358.G38_InsusRimanenzeColumn.ColumnName)
            End Set
        End Property

        Public Property G38_RimFinaliArt92() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt92Column), Me.dt750_358.G38_RimFinaliArt92Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G38_RimFinaliArt92Column), Value, Me.dt750_358.G38_RimFinaliArt92Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G38_RimFinaliArt92(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt92Column), Me.dt750_358.G38_RimFinaliArt92Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G38_RimFinaliArt93() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt93Column), Me.dt750_358.G38_RimFinaliArt93Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G38_RimFinaliArt93Column), Value, Me.dt750_358.G38_RimFinaliArt93Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G38_RimFinaliArt93(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt93Column), Me.dt750_358.G38_RimFinaliArt93Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G38_RimFinaliArt94() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt94Column), Me.dt750_358.G38_RimFinaliArt94Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G38_RimFinaliArt94Column), Value, Me.dt750_358.G38_RimFinaliArt94Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G38_RimFinaliArt94(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G38_RimFinaliArt94Column), Me.dt750_358.G38_RimFinaliArt94Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is a Short column read through GetFieldShort, so values are limited to -32768 to
        ''' 32767. Like the other non-Long columns it has no bolNegative overload.
        ''' </summary>
        Public Property G41_Art167() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_358.G41_Art167Column), Me.dt750_358.G41_Art167Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_358.G41_Art167Column), Value, Me.dt750_358.G41_Art167Column.ColumnName)
            End Set
        End Property

        Public Property G41_CodIdEst() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G41_CodIdEstColumn), Me.dt750_358.G41_CodIdEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G41_CodIdEstColumn), Value, Me.dt750_358.G41_CodIdEstColumn.ColumnName)
            End Set
        End Property

        Public Property G41_CodEst() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G41_CodEstColumn), Me.dt750_358.G41_CodEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G41_CodEstColumn), Value, Me.dt750_358.G41_CodEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Periodo5 down to Periodo1 are five separate columns, not one indexed list. Code that
        ''' walks them must name each property, and writing one leaves the others unchanged.
        ''' </summary>
        Public Property G41_Periodo5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo5Column), Me.dt750_358.G41_Periodo5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo5Column), Value, Me.dt750_358.G41_Periodo5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo5Column), Me.dt750_358.G41_Periodo5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_Periodo4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo4Column), Me.dt750_358.G41_Periodo4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo4Column), Value, Me.dt750_358.G41_Periodo4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo4Column), Me.dt750_358.G41_Periodo4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_Periodo3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo3Column), Me.dt750_358.G41_Periodo3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo3Column), Value, Me.dt750_358.G41_Periodo3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo3Column), Me.dt750_358.G41_Periodo3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_Periodo2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo2Column), Me.dt750_358.G41_Periodo2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo2Column), Value, Me.dt750_358.G41_Periodo2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo2Column), Me.dt750_358.G41_Periodo2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_Periodo1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo1Column), Me.dt750_358.G41_Periodo1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_Periodo1Column), Value, Me.dt750_358.G41_Periodo1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_Periodo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_Periodo1Column), Me.dt750_358.G41_Periodo1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' PerdNetta, PerdNettaRic, PerdNettaRes and PerdNettaResTr each map to their own column.
        ''' Nothing here keeps them consistent with each other or with G41_ReddImp, so any relation
        ''' between them must be kept by the caller.
        ''' </summary>
        Public Property G41_PerdNetta() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaColumn), Me.dt750_358.G41_PerdNettaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_PerdNettaColumn), Value, Me.dt750_358.G41_PerdNettaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_PerdNetta(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaColumn), Me.dt750_358.G41_PerdNettaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_PerdNettaRic() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaRicColumn), Me.dt750_358.G41_PerdNettaRicColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_PerdNettaRicColumn), Value, Me.dt750_358.G41_PerdNettaRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_PerdNettaRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaRicColumn), Me.dt750_358.G41_PerdNettaRicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_ReddImp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_ReddImpColumn), Me.dt750_358.G41_ReddImpColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_ReddImpColumn), Value, Me.dt750_358.G41_ReddImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_ReddImp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_ReddImpColumn), Me.dt750_358.G41_ReddImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_PerdNettaRes() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaResColumn), Me.dt750_358.G41_PerdNettaResColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_PerdNettaResColumn), Value, Me.dt750_358.G41_PerdNettaResColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_PerdNettaRes(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaResColumn), Me.dt750_358.G41_PerdNettaResColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G41_PerdNettaResTr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaResTrColumn), Me.dt750_358.G41_PerdNettaResTrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G41_PerdNettaResTrColumn), Value, Me.dt750_358.G41_PerdNettaResTrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G41_PerdNettaResTr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G41_PerdNettaResTrColumn), Me.dt750_358.G41_PerdNettaResTrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A String read through GetFieldString with no other handling here. Any length or format
        ''' check for this column is not made in this accessor.
        ''' </summary>
        Public Property G41_CodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G41_CodFisColumn), Me.dt750_358.G41_CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G41_CodFisColumn), Value, Me.dt750_358.G41_CodFisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each G22 code is stored in bridator own String column, apart from the Long value with the
        ''' same number. Setting the code does not set or clear the value, and the reverse also
        ''' holds.
        ''' </summary>
        Public Property G22_VarDimCod49() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G22_VarDimCod49Column), Me.dt750_358.G22_VarDimCod49Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G22_VarDimCod49Column), Value, Me.dt750_358.G22_VarDimCod49Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the amount that goes with G22_VarDimCod49. It reads and writes independently of
        ''' that code.
        ''' </summary>
        Public Property G22_VarDimVal49() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G22_VarDimVal49Column), Me.dt750_358.G22_VarDimVal49Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G22_VarDimVal49Column), Value, Me.dt750_358.G22_VarDimVal49Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal49(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G22_VarDimVal49Column), Me.dt750_358.G22_VarDimVal49Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the code for pair 50. It follows the same rule as pair 49, with bridator code and
        ''' value kept in separate columns.
        ''' </summary>
        Public Property G22_VarDimCod50() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_358.G22_VarDimCod50Column), Me.dt750_358.G22_VarDimCod50Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_358.G22_VarDimCod50Column), Value, Me.dt750_358.G22_VarDimCod50Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal50() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G22_VarDimVal50Column), Me.dt750_358.G22_VarDimVal50Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_358.G22_VarDimVal50Column), Value, Me.dt750_358.G22_VarDimVal50Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal50(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_358.G22_VarDimVal50Column), Me.dt750_358.G22_VarDimVal50Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Sys_Identity is an Integer read through GetFieldInt, so it holds values in the Int32
        ''' range. It has no bolNegative overload. The setter writes the cell like any other column.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_358.Sys_IdentityColumn), Me.dt750_358.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Of Integer)(Me(Me.dt750_358.Sys_IdentityColumn), Value, Me.dt750_358.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
