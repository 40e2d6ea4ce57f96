Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each property follows one pattern. The column object comes from dtBIL_088, the row
        ''' indexer Me(column) supplies the stored value, and that same column's ColumnName is
        ''' passed to the base class helper. When adding or renaming a field, keep all three
        ''' references on the same column, otherwise a value would be paired with another column's
        ''' name.
        ''' </summary>
        Public Property CompC_B15() As String
            Get
                ' Reading goes through GetFieldString rather than a direct cast of the indexer
                ' result, so every string field here gets the same base class handling of the
                ' stored value.
                Return Me.GetFieldString(Me(Me.dtBIL_088.CompC_B15Column), Me.dtBIL_088.CompC_B15Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' SetField receives the current stored value along with the new value and the
                ' column name. This class performs no validation, trimming or length check of bridator
                ' own before the call.
                Me.SetField(Me(Me.dtBIL_088.CompC_B15Column), value, Me.dtBIL_088.CompC_B15Column.ColumnName)
            End Set
        End Property

        Public Property CompC_B10() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.CompC_B10Column), Me.dtBIL_088.CompC_B10Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.CompC_B10Column), value, Me.dtBIL_088.CompC_B10Column.ColumnName)
            End Set
        End Property

        Public Property RaccordoPdcCee() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RaccordoPdcCeeColumn), Me.dtBIL_088.RaccordoPdcCeeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RaccordoPdcCeeColumn), value, Me.dtBIL_088.RaccordoPdcCeeColumn.ColumnName)
            End Set
        End Property

        Public Property ScRettiCont() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.ScRettiContColumn), Me.dtBIL_088.ScRettiContColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.ScRettiContColumn), value, Me.dtBIL_088.ScRettiContColumn.ColumnName)
            End Set
        End Property

        Public Property CodiceProfilo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.CodiceProfiloColumn), Me.dtBIL_088.CodiceProfiloColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.CodiceProfiloColumn), value, Me.dtBIL_088.CodiceProfiloColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each TipoDoc code has bridator own column, and the numeric suffixes are not declared in
        ''' order. Setting one TipoDoc property writes only bridator own column and leaves the others
        ''' unchanged.
        ''' </summary>
        Public Property TipoDoc11() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TipoDoc11Column), Me.dtBIL_088.TipoDoc11Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.TipoDoc11Column), value, Me.dtBIL_088.TipoDoc11Column.ColumnName)
            End Set
        End Property

        Public Property TipoDoc16() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TipoDoc16Column), Me.dtBIL_088.TipoDoc16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.TipoDoc16Column), value, Me.dtBIL_088.TipoDoc16Column.ColumnName)
            End Set
        End Property

        Public Property TipoDoc09() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TipoDoc09Column), Me.dtBIL_088.TipoDoc09Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.TipoDoc09Column), value, Me.dtBIL_088.TipoDoc09Column.ColumnName)
            End Set
        End Property

        Public Property TipoDoc17() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TipoDoc17Column), Me.dtBIL_088.TipoDoc17Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.TipoDoc17Column), value, Me.dtBIL_088.TipoDoc17Column.ColumnName)
            End Set
        End Property

        Public Property TipoDoc18() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TipoDoc18Column), Me.dtBIL_088.TipoDoc18Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.TipoDoc18Column), value, Me.dtBIL_088.TipoDoc18Column.ColumnName)
            End Set
        End Property

        Public Property TipoDoc15() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TipoDoc15Column), Me.dtBIL_088.TipoDoc15Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.TipoDoc15Column), value, Me.dtBIL_088.TipoDoc15Column.ColumnName)
            End Set
        End Property

        Public Property TipoDoc10() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TipoDoc10Column), Me.dtBIL_088.TipoDoc10Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.TipoDoc10Column), value, Me.dtBIL_088.TipoDoc10Column.ColumnName)
            End Set
        End Property

        Public Property TipoDoc14() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TipoDoc14Column), Me.dtBIL_088.TipoDoc14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.TipoDoc14Column), value, Me.dtBIL_088.TipoDoc14Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is one of three Short fields, together with LinguaDocumenti and FirmaDocCons. It is
        ''' read through GetFieldShort instead of GetFieldString, and the setter only accepts values
        ''' from -32768 to 32767.
        ''' </summary>
        Public Property FirmaDoc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.FirmaDocColumn), Me.dtBIL_088.FirmaDocColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtBIL_088.FirmaDocColumn), value, Me.dtBIL_088.FirmaDocColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The document language is stored as a Short code, not as text. This class does not define
        ''' what each number stands for.
        ''' </summary>
        Public Property LinguaDocumenti() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.LinguaDocumentiColumn), Me.dtBIL_088.LinguaDocumentiColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtBIL_088.LinguaDocumentiColumn), value, Me.dtBIL_088.LinguaDocumentiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The statement flags BilancioOrd, BilancioAbb and BilancioCons are typed String, not
        ''' Boolean. Nothing here converts them, so callers compare the stored text directly.
        ''' </summary>
        Public Property BilancioOrd() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.BilancioOrdColumn), Me.dtBIL_088.BilancioOrdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.BilancioOrdColumn), value, Me.dtBIL_088.BilancioOrdColumn.ColumnName)
            End Set
        End Property

        Public Property BilancioAbb() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.BilancioAbbColumn), Me.dtBIL_088.BilancioAbbColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.BilancioAbbColumn), value, Me.dtBIL_088.BilancioAbbColumn.ColumnName)
            End Set
        End Property

        Public Property BilancioCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.BilancioConsColumn), Me.dtBIL_088.BilancioConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.BilancioConsColumn), value, Me.dtBIL_088.BilancioConsColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The consolidated-statement report fields that follow are each mapped to their own
        ''' column, in the same way as the ordinary fields. Setting one never changes another.
        ''' </summary>
        Public Property RelaReviCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RelaReviConsColumn), Me.dtBIL_088.RelaReviConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RelaReviConsColumn), value, Me.dtBIL_088.RelaReviConsColumn.ColumnName)
            End Set
        End Property

        Public Property Filler16() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Filler16Column), Me.dtBIL_088.Filler16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.Filler16Column), value, Me.dtBIL_088.Filler16Column.ColumnName)
            End Set
        End Property

        Public Property RelaColleCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RelaColleConsColumn), Me.dtBIL_088.RelaColleConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RelaColleConsColumn), value, Me.dtBIL_088.RelaColleConsColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDocAlleCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TipoDocAlleConsColumn), Me.dtBIL_088.TipoDocAlleConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.TipoDocAlleConsColumn), value, Me.dtBIL_088.TipoDocAlleConsColumn.ColumnName)
            End Set
        End Property

        Public Property RelaGestCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RelaGestConsColumn), Me.dtBIL_088.RelaGestConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RelaGestConsColumn), value, Me.dtBIL_088.RelaGestConsColumn.ColumnName)
            End Set
        End Property

        Public Property VerbApproCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.VerbApproConsColumn), Me.dtBIL_088.VerbApproConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.VerbApproConsColumn), value, Me.dtBIL_088.VerbApproConsColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This signature setting for the consolidated documents is a separate column from
        ''' FirmaDoc. Writing either property leaves the other untouched.
        ''' </summary>
        Public Property FirmaDocCons() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.FirmaDocConsColumn), Me.dtBIL_088.FirmaDocConsColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtBIL_088.FirmaDocConsColumn), value, Me.dtBIL_088.FirmaDocConsColumn.ColumnName)
            End Set
        End Property

        Public Property Filler17() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Filler17Column), Me.dtBIL_088.Filler17Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.Filler17Column), value, Me.dtBIL_088.Filler17Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each RichC_N property is an independent column. RichC_N06 is declared before RichC_N05,
        ''' but declaration order has no effect on how any property reads or writes bridator value.
        ''' </summary>
        Public Property RichC_N01() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N01Column), Me.dtBIL_088.RichC_N01Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N01Column), value, Me.dtBIL_088.RichC_N01Column.ColumnName)
            End Set
        End Property

        Public Property RichC_N02() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N02Column), Me.dtBIL_088.RichC_N02Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N02Column), value, Me.dtBIL_088.RichC_N02Column.ColumnName)
            End Set
        End Property

        Public Property RichC_N03() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N03Column), Me.dtBIL_088.RichC_N03Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N03Column), value, Me.dtBIL_088.RichC_N03Column.ColumnName)
            End Set
        End Property

        Public Property RichC_N04() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N04Column), Me.dtBIL_088.RichC_N04Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N04Column), value, Me.dtBIL_088.RichC_N04Column.ColumnName)
            End Set
        End Property

        Public Property RichC_N06() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N06Column), Me.dtBIL_088.RichC_N06Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N06Column), value, Me.dtBIL_088.RichC_N06Column.ColumnName)
            End Set
        End Property

        Public Property RichC_N05() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N05Column), Me.dtBIL_088.RichC_N05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N05Column), value, Me.dtBIL_088.RichC_N05Column.ColumnName)
            End Set
        End Property

        Public Property RichC_N07() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N07Column), Me.dtBIL_088.RichC_N07Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N07Column), value, Me.dtBIL_088.RichC_N07Column.ColumnName)
            End Set
        End Property

        Public Property RichC_N08() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N08Column), Me.dtBIL_088.RichC_N08Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N08Column), value, Me.dtBIL_088.RichC_N08Column.ColumnName)
            End Set
        End Property

        Public Property RichC_N09() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N09Column), Me.dtBIL_088.RichC_N09Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N09Column), value, Me.dtBIL_088.RichC_N09Column.ColumnName)
            End Set
        End Property

        Public Property RichC_N10() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N10Column), Me.dtBIL_088.RichC_N10Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_N10Column), value, Me.dtBIL_088.RichC_N10Column.ColumnName)
            End Set
        End Property

    End Class


End Class
