Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' The parameterless getter always forwards False. The setter stores the value it is given
        ''' and applies no sign change in this class.
        ''' </summary>
        Public Property TotPartContrAC() As Long
            Get
                ' The column name is read from ColumnName at run time, not written as a literal. A
                ' column renamed in the table is still found here without editing this line.
                Return MyBase.GetFieldlong(Me(dtBIL_005.TotPartContrACColumn), dtBIL_005.TotPartContrACColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.TotPartContrACColumn), Value, dtBIL_005.TotPartContrACColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This read-only overload uses the same column as the parameterless property and forwards
        ''' the caller's flag instead of the fixed False. Writes still go through the parameterless
        ''' setter. VB chooses the overload by argument count, so TotPartContrAC and
        ''' TotPartContrAC(False) make the same call.
        ''' </summary>
        Public ReadOnly Property TotPartContrAC(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.TotPartContrACColumn), dtBIL_005.TotPartContrACColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text columns go through GetFieldString, which takes no bolNegative flag. They have a
        ''' single read/write property and no overload.
        ''' </summary>
        Public Property CommentoPartContrAC() As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_005.CommentoPartContrACColumn), dtBIL_005.CommentoPartContrACColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dtBIL_005.CommentoPartContrACColumn), Value, dtBIL_005.CommentoPartContrACColumn.ColumnName)
            End Set
        End Property
        Public Property IntroPartCollAC() As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_005.IntroPartCollACColumn), dtBIL_005.IntroPartCollACColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dtBIL_005.IntroPartCollACColumn), Value, dtBIL_005.IntroPartCollACColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TotPartCollAC is independent of TotPartContrAC. Each has bridator own column and bridator own
        ''' bolNegative overload.
        ''' </summary>
        Public Property TotPartCollAC() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.TotPartCollACColumn), dtBIL_005.TotPartCollACColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.TotPartCollACColumn), Value, dtBIL_005.TotPartCollACColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPartCollAC(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.TotPartCollACColumn), dtBIL_005.TotPartCollACColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CommentoPartCollAC() As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_005.CommentoPartCollACColumn), dtBIL_005.CommentoPartCollACColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dtBIL_005.CommentoPartCollACColumn), Value, dtBIL_005.CommentoPartCollACColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' IntroCIV, CommentoCIV and CommentoC are three separate text columns. Writing one leaves
        ''' the others as they were.
        ''' </summary>
        Public Property IntroCIV() As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_005.IntroCIVColumn), dtBIL_005.IntroCIVColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dtBIL_005.IntroCIVColumn), Value, dtBIL_005.IntroCIVColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CIV1, CIV2, CIV3 and their Var columns each follow the same pattern: a read/write Long
        ''' property, plus a read-only overload that passes the caller's flag to GetFieldlong.
        ''' </summary>
        Public Property CIV1() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV1Column), dtBIL_005.CIV1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.CIV1Column), Value, dtBIL_005.CIV1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIV1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV1Column), dtBIL_005.CIV1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CIV1Var() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV1VarColumn), dtBIL_005.CIV1VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.CIV1VarColumn), Value, dtBIL_005.CIV1VarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIV1Var(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV1VarColumn), dtBIL_005.CIV1VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CIV2() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV2Column), dtBIL_005.CIV2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.CIV2Column), Value, dtBIL_005.CIV2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIV2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV2Column), dtBIL_005.CIV2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CIV2Var() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV2VarColumn), dtBIL_005.CIV2VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.CIV2VarColumn), Value, dtBIL_005.CIV2VarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIV2Var(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV2VarColumn), dtBIL_005.CIV2VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CIV3() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV3Column), dtBIL_005.CIV3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.CIV3Column), Value, dtBIL_005.CIV3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIV3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV3Column), dtBIL_005.CIV3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CIV3Var() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV3VarColumn), dtBIL_005.CIV3VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.CIV3VarColumn), Value, dtBIL_005.CIV3VarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIV3Var(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIV3VarColumn), dtBIL_005.CIV3VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' CIV has bridator own column. Nothing in this class derives it from CIV1, CIV2 and CIV3, so
        ''' setting those leaves CIV unchanged, and the reverse. The same holds for CIVVar and
        ''' CIV1Var to CIV3Var.
        ''' </summary>
        Public Property CIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIVColumn), dtBIL_005.CIVColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.CIVColumn), Value, dtBIL_005.CIVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIVColumn), dtBIL_005.CIVColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CIVVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIVVarColumn), dtBIL_005.CIVVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.CIVVarColumn), Value, dtBIL_005.CIVVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIVVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.CIVVarColumn), dtBIL_005.CIVVarColumn.ColumnName, bolNegative)
            End Get
        End Property



        Public Property CommentoCIV() As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_005.CommentoCIVColumn), dtBIL_005.CommentoCIVColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dtBIL_005.CommentoCIVColumn), Value, dtBIL_005.CommentoCIVColumn.ColumnName)
            End Set
        End Property
        Public Property CommentoC() As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_005.CommentoCColumn), dtBIL_005.CommentoCColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dtBIL_005.CommentoCColumn), Value, dtBIL_005.CommentoCColumn.ColumnName)
            End Set
        End Property

        Public Property IntroD() As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_005.IntroDColumn), dtBIL_005.IntroDColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dtBIL_005.IntroDColumn), Value, dtBIL_005.IntroDColumn.ColumnName)
            End Set
        End Property

        Public Property D() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.DColumn), dtBIL_005.DColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.DColumn), Value, dtBIL_005.DColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property D(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.DColumn), dtBIL_005.DColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' VarD and D are separate columns. Setting D does not update VarD.
        ''' </summary>
        Public Property VarD() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.VarDColumn), dtBIL_005.VarDColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.VarDColumn), Value, dtBIL_005.VarDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.VarDColumn), dtBIL_005.VarDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RateiAttivi() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.RateiAttiviColumn), dtBIL_005.RateiAttiviColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.RateiAttiviColumn), Value, dtBIL_005.RateiAttiviColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RateiAttivi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.RateiAttiviColumn), dtBIL_005.RateiAttiviColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' VarRateiAttivi is written independently of RateiAttivi. Neither setter touches the other
        ''' column.
        ''' </summary>
        Public Property VarRateiAttivi() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.VarRateiAttiviColumn), dtBIL_005.VarRateiAttiviColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.VarRateiAttiviColumn), Value, dtBIL_005.VarRateiAttiviColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarRateiAttivi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.VarRateiAttiviColumn), dtBIL_005.VarRateiAttiviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiscontiAttivi() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.RiscontiAttiviColumn), dtBIL_005.RiscontiAttiviColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.RiscontiAttiviColumn), Value, dtBIL_005.RiscontiAttiviColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiscontiAttivi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.RiscontiAttiviColumn), dtBIL_005.RiscontiAttiviColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' VarRiscontiAttivi is written independently of RiscontiAttivi, as with the other Var
        ''' columns.
        ''' </summary>
        Public Property VarRiscontiAttivi() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.VarRiscontiAttiviColumn), dtBIL_005.VarRiscontiAttiviColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.VarRiscontiAttiviColumn), Value, dtBIL_005.VarRiscontiAttiviColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarRiscontiAttivi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.VarRiscontiAttiviColumn), dtBIL_005.VarRiscontiAttiviColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q_D is stored in bridator own column. No setter here recalculates it from D, RateiAttivi or
        ''' RiscontiAttivi, so callers that change those must set Q_D themselves if it has to agree.
        ''' </summary>
        Public Property Q_D() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.Q_DColumn), dtBIL_005.Q_DColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.Q_DColumn), Value, dtBIL_005.Q_DColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_D(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.Q_DColumn), dtBIL_005.Q_DColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IncludiDettD is typed String and stored as given. This class checks nothing about bridator
        ''' content, and nothing here ties it to TotDettD.
        ''' </summary>
        Public Property IncludiDettD() As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_005.IncludiDettDColumn), dtBIL_005.IncludiDettDColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dtBIL_005.IncludiDettDColumn), Value, dtBIL_005.IncludiDettDColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Unlike the other Long columns, TotDettD has no read-only overload taking bolNegative.
        ''' Bridator getter always forwards False to GetFieldlong.
        ''' </summary>
        Public Property TotDettD() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_005.TotDettDColumn), dtBIL_005.TotDettDColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dtBIL_005.TotDettDColumn), Value, dtBIL_005.TotDettDColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
