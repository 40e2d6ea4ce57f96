Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The sign flag is passed straight to GetFieldlong together with the column and bridator name.
        ''' Bridator effect on the returned amount is decided there, not in this class.
        ''' </summary>
        Public ReadOnly Property SvalCredPrec_Fisc(ByVal bolNegative As Boolean) As Long
            Get
                ' This amount has only the signed-read form in this file. Callers choose the sign
                ' handling on every read, and no setter for it appears here.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SvalCredPrec_FiscColumn), Me.dtIMP_072.SvalCredPrec_FiscColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SvalCredPrec_Diff() As Long
            Get
                ' The plain getter passes False as the sign flag, so it behaves exactly like the
                ' overload below called with False. Each accessor gives GetFieldlong both the
                ' column and that same column's name. When copying an accessor for a new column,
                ' change both references together, or the value and the reported name will come
                ' from different columns.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SvalCredPrec_DiffColumn), Me.dtIMP_072.SvalCredPrec_DiffColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no sign flag. The Long is handed to SetField as given, so any
                ' sign handling is up to the caller.
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.SvalCredPrec_DiffColumn), value, Me.dtIMP_072.SvalCredPrec_DiffColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Because of VB property overloading, SvalCredPrec_Diff without arguments reads and writes
        ''' the stored value. SvalCredPrec_Diff(True) resolves to this read-only form, so no value
        ''' can be assigned through the parameterized call.
        ''' </summary>
        Public ReadOnly Property SvalCredPrec_Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SvalCredPrec_DiffColumn), Me.dtIMP_072.SvalCredPrec_DiffColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same layout as SvalCredPrec_Diff: a read/write property that reads with
        ''' False, plus a read-only overload taking the sign flag.
        ''' </summary>
        Public Property AccInd_VarCrediti() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.AccInd_VarCreditiColumn), Me.dtIMP_072.AccInd_VarCreditiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.AccInd_VarCreditiColumn), value, Me.dtIMP_072.AccInd_VarCreditiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AccInd_VarCrediti(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.AccInd_VarCreditiColumn), Me.dtIMP_072.AccInd_VarCreditiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This also uses the read/write plus signed-read layout. The setter stores the Long
        ''' through SetField without a sign flag.
        ''' </summary>
        Public Property PlusvDedCessAz() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.PlusvDedCessAzColumn), Me.dtIMP_072.PlusvDedCessAzColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.PlusvDedCessAzColumn), value, Me.dtIMP_072.PlusvDedCessAzColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PlusvDedCessAz(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.PlusvDedCessAzColumn), Me.dtIMP_072.PlusvDedCessAzColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The code string has bridator own column, separate from the amount with the same number.
        ''' Nothing here keeps a code and bridator amount in step, so setting one leaves the other
        ''' unchanged.
        ''' </summary>
        Public Property VarAumCod69() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarAumCod69Column), Me.dtIMP_072.VarAumCod69Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumCod69Column), value, Me.dtIMP_072.VarAumCod69Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VarAumVal69 without arguments reads and writes the stored value. VarAumVal69(True) goes
        ''' to the read-only overload below.
        ''' </summary>
        Public Property VarAumVal69() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal69Column), Me.dtIMP_072.VarAumVal69Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumVal69Column), value, Me.dtIMP_072.VarAumVal69Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarAumVal69(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal69Column), Me.dtIMP_072.VarAumVal69Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The downward entries 86, 88, 89, 91, 92, 93 and 94 share one pattern: a string code, a
        ''' read/write amount, and a signed-read overload of that amount. When adding a new number,
        ''' copy all three members and point each at bridator own column.
        ''' </summary>
        Public Property VarDimCod86() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod86Column), Me.dtIMP_072.VarDimCod86Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Code values pass to SetField as String with no check here on length or content.
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod86Column), value, Me.dtIMP_072.VarDimCod86Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal86() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal86Column), Me.dtIMP_072.VarDimVal86Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal86Column), value, Me.dtIMP_072.VarDimVal86Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal86(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal86Column), Me.dtIMP_072.VarDimVal86Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod88() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod88Column), Me.dtIMP_072.VarDimCod88Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod88Column), value, Me.dtIMP_072.VarDimCod88Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal88() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal88Column), Me.dtIMP_072.VarDimVal88Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal88Column), value, Me.dtIMP_072.VarDimVal88Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal88(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal88Column), Me.dtIMP_072.VarDimVal88Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod89() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod89Column), Me.dtIMP_072.VarDimCod89Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod89Column), value, Me.dtIMP_072.VarDimCod89Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal89() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal89Column), Me.dtIMP_072.VarDimVal89Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal89Column), value, Me.dtIMP_072.VarDimVal89Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal89(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal89Column), Me.dtIMP_072.VarDimVal89Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike the numbered entries around it, this total has no code property beside it, only
        ''' the amount and bridator signed-read overload.
        ''' </summary>
        Public Property S113_RecACEInnTot() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.S113_RecACEInnTotColumn), Me.dtIMP_072.S113_RecACEInnTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.S113_RecACEInnTotColumn), value, Me.dtIMP_072.S113_RecACEInnTotColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Calling this with False returns the same value as the parameterless getter above.
        ''' </summary>
        Public ReadOnly Property S113_RecACEInnTot(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.S113_RecACEInnTotColumn), Me.dtIMP_072.S113_RecACEInnTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod91() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod91Column), Me.dtIMP_072.VarDimCod91Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod91Column), value, Me.dtIMP_072.VarDimCod91Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal91() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal91Column), Me.dtIMP_072.VarDimVal91Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal91Column), value, Me.dtIMP_072.VarDimVal91Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal91(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal91Column), Me.dtIMP_072.VarDimVal91Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod92() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod92Column), Me.dtIMP_072.VarDimCod92Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod92Column), value, Me.dtIMP_072.VarDimCod92Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal92() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal92Column), Me.dtIMP_072.VarDimVal92Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal92Column), value, Me.dtIMP_072.VarDimVal92Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal92(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal92Column), Me.dtIMP_072.VarDimVal92Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod93() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod93Column), Me.dtIMP_072.VarDimCod93Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod93Column), value, Me.dtIMP_072.VarDimCod93Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal93() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal93Column), Me.dtIMP_072.VarDimVal93Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal93Column), value, Me.dtIMP_072.VarDimVal93Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal93(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal93Column), Me.dtIMP_072.VarDimVal93Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod94() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod94Column), Me.dtIMP_072.VarDimCod94Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod94Column), value, Me.dtIMP_072.VarDimCod94Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal94() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal94Column), Me.dtIMP_072.VarDimVal94Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal94Column), value, Me.dtIMP_072.VarDimVal94Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal94(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal94Column), Me.dtIMP_072.VarDimVal94Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Upward entries 51, 69, 70 and 71 use the same code, amount and signed-read layout as the
        ''' downward ones. Their order in the file does not follow their numbers, so find them by
        ''' name rather than by position.
        ''' </summary>
        Public Property VarAumCod51() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarAumCod51Column), Me.dtIMP_072.VarAumCod51Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumCod51Column), value, Me.dtIMP_072.VarAumCod51Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reading this amount without arguments always passes False as the sign flag. Pass True
        ''' through the overload when the signed form is wanted.
        ''' </summary>
        Public Property VarAumVal51() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal51Column), Me.dtIMP_072.VarAumVal51Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumVal51Column), value, Me.dtIMP_072.VarAumVal51Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarAumVal51(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal51Column), Me.dtIMP_072.VarAumVal51Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarAumCod70() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarAumCod70Column), Me.dtIMP_072.VarAumCod70Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumCod70Column), value, Me.dtIMP_072.VarAumCod70Column.ColumnName)
            End Set
        End Property

        Public Property VarAumVal70() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal70Column), Me.dtIMP_072.VarAumVal70Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumVal70Column), value, Me.dtIMP_072.VarAumVal70Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarAumVal70(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal70Column), Me.dtIMP_072.VarAumVal70Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarAumCod71() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarAumCod71Column), Me.dtIMP_072.VarAumCod71Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumCod71Column), value, Me.dtIMP_072.VarAumCod71Column.ColumnName)
            End Set
        End Property

        Public Property VarAumVal71() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal71Column), Me.dtIMP_072.VarAumVal71Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Call MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumVal71Column), value, Me.dtIMP_072.VarAumVal71Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarAumVal71(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal71Column), Me.dtIMP_072.VarAumVal71Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
