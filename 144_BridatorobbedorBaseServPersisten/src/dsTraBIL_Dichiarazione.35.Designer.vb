Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property CompC_N30() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N30Column), Me.dtBIL_088.CompC_N30Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N30Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N30Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N30Column) = myField
            End Set
        End Property

        Public Property CompC_N31() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N31Column), Me.dtBIL_088.CompC_N31Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N31Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N31Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N31Column) = myField
            End Set
        End Property

        Public Property CompC_N32() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N32Column), Me.dtBIL_088.CompC_N32Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N32Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N32Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N32Column) = myField
            End Set
        End Property

        Public Property CompC_N37() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N37Column), Me.dtBIL_088.CompC_N37Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N37Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N37Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N37Column) = myField
            End Set
        End Property

        Public Property CompC_N38() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N38Column), Me.dtBIL_088.CompC_N38Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N38Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N38Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N38Column) = myField
            End Set
        End Property

        Public Property CompC_N39() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N39Column), Me.dtBIL_088.CompC_N39Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N39Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N39Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N39Column) = myField
            End Set
        End Property

        Public Property CompC_N40() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N40Column), Me.dtBIL_088.CompC_N40Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N40Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N40Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N40Column) = myField
            End Set
        End Property

        Public Property CompC_N41() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N41Column), Me.dtBIL_088.CompC_N41Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N41Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N41Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N41Column) = myField
            End Set
        End Property

        Public Property CompC_N45() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N45Column), Me.dtBIL_088.CompC_N45Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N45Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N45Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N45Column) = myField
            End Set
        End Property

        Public Property CompC_N46() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N46Column), Me.dtBIL_088.CompC_N46Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N46Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N46Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N46Column) = myField
            End Set
        End Property

        Public Property CompC_N47() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N47Column), Me.dtBIL_088.CompC_N47Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N47Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N47Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N47Column) = myField
            End Set
        End Property

        Public Property CompC_N50() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N50Column), Me.dtBIL_088.CompC_N50Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N50Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N50Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N50Column) = myField
            End Set
        End Property

        Public Property CompC_N51() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N51Column), Me.dtBIL_088.CompC_N51Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N51Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N51Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N51Column) = myField
            End Set
        End Property

        Public Property CompC_N52() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N52Column), Me.dtBIL_088.CompC_N52Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N52Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N52Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N52Column) = myField
            End Set
        End Property

        Public Property CompC_N53() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N53Column), Me.dtBIL_088.CompC_N53Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N53Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N53Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N53Column) = myField
            End Set
        End Property

        Public Property CompC_N54() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N54Column), Me.dtBIL_088.CompC_N54Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N54Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N54Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N54Column) = myField
            End Set
        End Property

        Public Property CompC_N61() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N61Column), Me.dtBIL_088.CompC_N61Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N61Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N61Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N61Column) = myField
            End Set
        End Property

        Public Property CompC_N62() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N62Column), Me.dtBIL_088.CompC_N62Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N62Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N62Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N62Column) = myField
            End Set
        End Property

        Public Property CompC_N63() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N63Column), Me.dtBIL_088.CompC_N63Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N63Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N63Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N63Column) = myField
            End Set
        End Property

        Public Property CompC_N73() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N73Column), Me.dtBIL_088.CompC_N73Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N73Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N73Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N73Column) = myField
            End Set
        End Property

        Public Property CompC_N84() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N84Column), Me.dtBIL_088.CompC_N84Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N84Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N84Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N84Column) = myField
            End Set
        End Property

        Public Property CompC_N74() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N74Column), Me.dtBIL_088.CompC_N74Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N74Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N74Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N74Column) = myField
            End Set
        End Property

        Public Property CompC_N75() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N75Column), Me.dtBIL_088.CompC_N75Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N75Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N75Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N75Column) = myField
            End Set
        End Property

        Public Property CompC_N68() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N68Column), Me.dtBIL_088.CompC_N68Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N68Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N68Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N68Column) = myField
            End Set
        End Property

        Public Property CompC_N81() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N81Column), Me.dtBIL_088.CompC_N81Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N81Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N81Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N81Column) = myField
            End Set
        End Property

        Public Property CompC_N82() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N82Column), Me.dtBIL_088.CompC_N82Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N82Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N82Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N82Column) = myField
            End Set
        End Property

        Public Property CompC_N87() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N87Column), Me.dtBIL_088.CompC_N87Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N87Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N87Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N87Column) = myField
            End Set
        End Property

        Public Property CompC_N88() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N88Column), Me.dtBIL_088.CompC_N88Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N88Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N88Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N88Column) = myField
            End Set
        End Property

        Public Property CompC_N89() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N89Column), Me.dtBIL_088.CompC_N89Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N89Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N89Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N89Column) = myField
            End Set
        End Property

        Public Property CompC_N91() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N91Column), Me.dtBIL_088.CompC_N91Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N91Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N91Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N91Column) = myField
            End Set
        End Property

        Public Property CompC_N59() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N59Column), Me.dtBIL_088.CompC_N59Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N59Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N59Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N59Column) = myField
            End Set
        End Property

        Public Property CompC_N60() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N60Column), Me.dtBIL_088.CompC_N60Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N60Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N60Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N60Column) = myField
            End Set
        End Property

        Public Property ErroC_N01() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N01Column), Me.dtBIL_088.ErroC_N01Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.ErroC_N01Column)
                MyBase.SetField(Of Short)(myField, Value, Me.dtBIL_088.ErroC_N01Column.ColumnName)
                Me(Me.dtBIL_088.ErroC_N01Column) = myField
            End Set
        End Property

        Public Property ErroC_N02() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N02Column), Me.dtBIL_088.ErroC_N02Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.ErroC_N02Column)
                MyBase.SetField(Of Short)(myField, Value, Me.dtBIL_088.ErroC_N02Column.ColumnName)
                Me(Me.dtBIL_088.ErroC_N02Column) = myField
            End Set
        End Property

        Public Property ErroC_N03() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N03Column), Me.dtBIL_088.ErroC_N03Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.ErroC_N03Column)
                MyBase.SetField(Of Short)(myField, Value, Me.dtBIL_088.ErroC_N03Column.ColumnName)
                Me(Me.dtBIL_088.ErroC_N03Column) = myField
            End Set
        End Property

        Public Property ErroC_N04() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N04Column), Me.dtBIL_088.ErroC_N04Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.ErroC_N04Column)
                MyBase.SetField(Of Short)(myField, Value, Me.dtBIL_088.ErroC_N04Column.ColumnName)
                Me(Me.dtBIL_088.ErroC_N04Column) = myField
            End Set
        End Property
    End Class

End Class
