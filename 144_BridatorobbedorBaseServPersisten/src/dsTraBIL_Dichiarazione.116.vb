Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase


    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every property maps one column to a string through the same pattern. A new field should
        ''' copy it with both column references naming the same column; mixing two columns would
        ''' touch one cell while passing the other's name.
        ''' </summary>
        Public Property Rich_N75() As String
            Get
                ' The raw cell value is passed as an Object, so handling of a database null or a
                ' non-string value is left to GetFieldString. The column name goes with it, so the
                ' accessor gets the field's name as well as bridator value.
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N75Column), dtBIL_088.Rich_N75Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' SetField is the only route by which this setter reaches the row, since the
                ' setter makes no assignment of bridator own. Any check or conversion on the way in is
                ' therefore the one SetField applies. The current cell value is passed, not the
                ' column object.
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N75Column), value, dtBIL_088.Rich_N75Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N76() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N76Column), dtBIL_088.Rich_N76Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N76Column), value, dtBIL_088.Rich_N76Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N77() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N77Column), dtBIL_088.Rich_N77Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N77Column), value, dtBIL_088.Rich_N77Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N78() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N78Column), dtBIL_088.Rich_N78Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N78Column), value, dtBIL_088.Rich_N78Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The numbering in these names does not follow declaration order. A column's position is
        ''' set by the table, not by where bridator property sits in this class, so reordering properties
        ''' here does not change the row layout.
        ''' </summary>
        Public Property Rich_N68() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N68Column), dtBIL_088.Rich_N68Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N68Column), value, dtBIL_088.Rich_N68Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N79() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N79Column), dtBIL_088.Rich_N79Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N79Column), value, dtBIL_088.Rich_N79Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N97() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N97Column), dtBIL_088.Rich_N97Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N97Column), value, dtBIL_088.Rich_N97Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N80() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N80Column), dtBIL_088.Rich_N80Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N80Column), value, dtBIL_088.Rich_N80Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N81() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N81Column), dtBIL_088.Rich_N81Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N81Column), value, dtBIL_088.Rich_N81Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N82() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N82Column), dtBIL_088.Rich_N82Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N82Column), value, dtBIL_088.Rich_N82Column.ColumnName)
            End Set
        End Property

        Public Property Rich_N83() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Rich_N83Column), dtBIL_088.Rich_N83Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Rich_N83Column), value, dtBIL_088.Rich_N83Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N01() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N01Column), dtBIL_088.Comp_N01Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N01Column), value, dtBIL_088.Comp_N01Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Filler12 uses the same accessors as the data fields, so this class stores whatever is
        ''' assigned here without blanking or padding it.
        ''' </summary>
        Public Property Filler12() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Filler12Column), dtBIL_088.Filler12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Filler12Column), value, dtBIL_088.Filler12Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N02() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N02Column), dtBIL_088.Comp_N02Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N02Column), value, dtBIL_088.Comp_N02Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N03() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N03Column), dtBIL_088.Comp_N03Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N03Column), value, dtBIL_088.Comp_N03Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N96() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N96Column), dtBIL_088.Comp_N96Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N96Column), value, dtBIL_088.Comp_N96Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N98() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N98Column), dtBIL_088.Comp_N98Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N98Column), value, dtBIL_088.Comp_N98Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N04() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N04Column), dtBIL_088.Comp_N04Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N04Column), value, dtBIL_088.Comp_N04Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N06() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N06Column), dtBIL_088.Comp_N06Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N06Column), value, dtBIL_088.Comp_N06Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N05() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N05Column), dtBIL_088.Comp_N05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N05Column), value, dtBIL_088.Comp_N05Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N07() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N07Column), dtBIL_088.Comp_N07Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N07Column), value, dtBIL_088.Comp_N07Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N08() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N08Column), dtBIL_088.Comp_N08Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N08Column), value, dtBIL_088.Comp_N08Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N09() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N09Column), dtBIL_088.Comp_N09Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N09Column), value, dtBIL_088.Comp_N09Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N10() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N10Column), dtBIL_088.Comp_N10Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N10Column), value, dtBIL_088.Comp_N10Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N11() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N11Column), dtBIL_088.Comp_N11Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N11Column), value, dtBIL_088.Comp_N11Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N12() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N12Column), dtBIL_088.Comp_N12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N12Column), value, dtBIL_088.Comp_N12Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N13() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N13Column), dtBIL_088.Comp_N13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N13Column), value, dtBIL_088.Comp_N13Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N14() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N14Column), dtBIL_088.Comp_N14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N14Column), value, dtBIL_088.Comp_N14Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N15() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N15Column), dtBIL_088.Comp_N15Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N15Column), value, dtBIL_088.Comp_N15Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N16() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N16Column), dtBIL_088.Comp_N16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N16Column), value, dtBIL_088.Comp_N16Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N17() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N17Column), dtBIL_088.Comp_N17Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N17Column), value, dtBIL_088.Comp_N17Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N18() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N18Column), dtBIL_088.Comp_N18Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N18Column), value, dtBIL_088.Comp_N18Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N85() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N85Column), dtBIL_088.Comp_N85Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N85Column), value, dtBIL_088.Comp_N85Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N19() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N19Column), dtBIL_088.Comp_N19Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N19Column), value, dtBIL_088.Comp_N19Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N20() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N20Column), dtBIL_088.Comp_N20Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N20Column), value, dtBIL_088.Comp_N20Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N21() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N21Column), dtBIL_088.Comp_N21Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N21Column), value, dtBIL_088.Comp_N21Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N22() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dtBIL_088.Comp_N22Column), dtBIL_088.Comp_N22Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dtBIL_088.Comp_N22Column), value, dtBIL_088.Comp_N22Column.ColumnName)
            End Set
        End Property


    End Class

End Class
