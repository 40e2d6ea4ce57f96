Option Strict Off
Option Explicit On

Imports System

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072Row
        Inherits DataRowBase

        ''' <summary>
        ''' Unlike the other amounts, RolDed has only this read-only overload here. It cannot be
        ''' assigned through this row class, and there is no parameterless form to call.
        ''' </summary>
        Public ReadOnly Property RolDed(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RolDedColumn), dtIMP_072.RolDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each amount comes as a pair of properties. The parameterless one is read/write and
        ''' always reads with bolNegative False. The overload taking bolNegative is read-only, so a
        ''' line like EccROL(True) = x does not compile, while EccROL = x goes to this setter.
        ''' Reading EccROL and EccROL(False) give the same value.
        ''' </summary>
        Public Property EccROL() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccROLColumn), dtIMP_072.EccROLColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' The cell expression Me(column) is passed straight to SetField. If SetField takes
                ' that argument ByRef, Visual Basic writes the result back through the row indexer
                ' after the call. Moving the cell into a local variable first would then stop the
                ' write from reaching the row.
                SetField(Of Decimal)(Me(dtIMP_072.EccROLColumn), Value, dtIMP_072.EccROLColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' A True bolNegative returns the amount with bridator sign reversed: a stored 1500.00 reads as
        ''' -1500.00, and a stored -200.00 reads as 200.00. The stored value itself is left
        ''' unchanged.
        ''' </summary>
        Public ReadOnly Property EccROL(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccROLColumn), dtIMP_072.EccROLColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RolEcc() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RolEccColumn), dtIMP_072.RolEccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.RolEccColumn), Value, dtIMP_072.RolEccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RolEcc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RolEccColumn), dtIMP_072.RolEccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property IntPass() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.IntPassColumn), dtIMP_072.IntPassColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.IntPassColumn), Value, dtIMP_072.IntPassColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IntPass(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.IntPassColumn), dtIMP_072.IntPassColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property EccIndedChiusura() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccIndedChiusuraColumn), dtIMP_072.EccIndedChiusuraColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.EccIndedChiusuraColumn), Value, dtIMP_072.EccIndedChiusuraColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EccIndedChiusura(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccIndedChiusuraColumn), dtIMP_072.EccIndedChiusuraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property EccIndedCorr() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccIndedCorrColumn), dtIMP_072.EccIndedCorrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.EccIndedCorrColumn), Value, dtIMP_072.EccIndedCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EccIndedCorr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccIndedCorrColumn), dtIMP_072.EccIndedCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property IntAttSucc() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.IntAttSuccColumn), dtIMP_072.IntAttSuccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.IntAttSuccColumn), Value, dtIMP_072.IntAttSuccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IntAttSucc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.IntAttSuccColumn), dtIMP_072.IntAttSuccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AccIres() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.AccIresColumn), dtIMP_072.AccIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.AccIresColumn), Value, dtIMP_072.AccIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AccIres(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.AccIresColumn), dtIMP_072.AccIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This flag is a Short read through GetFieldShort. It has no bolNegative overload, so it
        ''' is never sign-reversed like the amounts around it.
        ''' </summary>
        Public Property FlagCreIres() As Short
            Get
                Return GetFieldShort(Me(dtIMP_072.FlagCreIresColumn), dtIMP_072.FlagCreIresColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Of Short)(Me(dtIMP_072.FlagCreIresColumn), Value, dtIMP_072.FlagCreIresColumn.ColumnName)
            End Set
        End Property
        Public Property CreIres() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.CreIresColumn), dtIMP_072.CreIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.CreIresColumn), Value, dtIMP_072.CreIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreIres(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.CreIresColumn), dtIMP_072.CreIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CreIresPrec() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.CreIresPrecColumn), dtIMP_072.CreIresPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.CreIresPrecColumn), Value, dtIMP_072.CreIresPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreIresPrec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.CreIresPrecColumn), dtIMP_072.CreIresPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RivIres() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RivIresColumn), dtIMP_072.RivIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.RivIresColumn), Value, dtIMP_072.RivIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RivIres(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RivIresColumn), dtIMP_072.RivIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property EccRivIres() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccRivIresColumn), dtIMP_072.EccRivIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.EccRivIresColumn), Value, dtIMP_072.EccRivIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EccRivIres(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccRivIresColumn), dtIMP_072.EccRivIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property EccCreIres() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccCreIresColumn), dtIMP_072.EccCreIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.EccCreIresColumn), Value, dtIMP_072.EccCreIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EccCreIres(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccCreIresColumn), dtIMP_072.EccCreIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CredCessAtt() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.CredCessAttColumn), dtIMP_072.CredCessAttColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.CredCessAttColumn), Value, dtIMP_072.CredCessAttColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CredCessAtt(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.CredCessAttColumn), dtIMP_072.CredCessAttColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property EccROLNoTras() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccROLNoTrasColumn), dtIMP_072.EccROLNoTrasColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.EccROLNoTrasColumn), Value, dtIMP_072.EccROLNoTrasColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EccROLNoTras(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.EccROLNoTrasColumn), dtIMP_072.EccROLNoTrasColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is the only text field in the row. It is read through GetFieldString and has no
        ''' sign-reversal overload.
        ''' </summary>
        Public Property ChkDiffArr() As String
            Get
                Return GetFieldString(Me(dtIMP_072.ChkDiffArrColumn), dtIMP_072.ChkDiffArrColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Of String)(Me(dtIMP_072.ChkDiffArrColumn), Value, dtIMP_072.ChkDiffArrColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Any new amount column should follow the same pair pattern. Use a read/write
        ''' parameterless property that passes False, plus a read-only overload that forwards
        ''' bolNegative, both naming the same column.
        ''' </summary>
        Public Property ImpDiffArr() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.ImpDiffArrColumn), dtIMP_072.ImpDiffArrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.ImpDiffArrColumn), Value, dtIMP_072.ImpDiffArrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpDiffArr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.ImpDiffArrColumn), dtIMP_072.ImpDiffArrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property IntPassFinAltri() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.IntPassFinAltriColumn), dtIMP_072.IntPassFinAltriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.IntPassFinAltriColumn), Value, dtIMP_072.IntPassFinAltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IntPassFinAltri(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.IntPassFinAltriColumn), dtIMP_072.IntPassFinAltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' These four amounts are independent columns. Nothing in this class checks or combines
        ''' them, so any relation between them has to be kept by whoever writes them.
        ''' </summary>
        Public Property RisOp5Per() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RisOp5PerColumn), dtIMP_072.RisOp5PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.RisOp5PerColumn), Value, dtIMP_072.RisOp5PerColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RisOp5Per(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RisOp5PerColumn), dtIMP_072.RisOp5PerColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RisOp4Per() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RisOp4PerColumn), dtIMP_072.RisOp4PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.RisOp4PerColumn), Value, dtIMP_072.RisOp4PerColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RisOp4Per(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RisOp4PerColumn), dtIMP_072.RisOp4PerColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RisOp3Per() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RisOp3PerColumn), dtIMP_072.RisOp3PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.RisOp3PerColumn), Value, dtIMP_072.RisOp3PerColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RisOp3Per(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RisOp3PerColumn), dtIMP_072.RisOp3PerColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RisOp2Per() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RisOp2PerColumn), dtIMP_072.RisOp2PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Of Decimal)(Me(dtIMP_072.RisOp2PerColumn), Value, dtIMP_072.RisOp2PerColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RisOp2Per(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_072.RisOp2PerColumn), dtIMP_072.RisOp2PerColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
