Option Explicit On
Option Infer Off
Option Strict On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every property follows one pattern. It looks up the cell by column object, not by name,
        ''' and passes the column's own ColumnName to the shared helper. Because the name comes from
        ''' the schema rather than a literal, renaming a column needs no edit here. A property only
        ''' works if the table defines the matching column.
        ''' </summary>
        Public Property ChkLst_LettSalNo() As String
            Get
                ' All values go through the string helper, even the ones that hold dates and
                ' times. Option Strict On means a caller cannot assign a number or a date without
                ' an explicit conversion.
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettSalNoColumn), Me.dt750_088.ChkLst_LettSalNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The cell, the new value and the column name all go to the shared setter, so any
                ' handling of Nothing or of an unchanged value is the same for every column of
                ' this row.
                SetField(Me(Me.dt750_088.ChkLst_LettSalNoColumn), value, Me.dt750_088.ChkLst_LettSalNoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Yes, no and not-needed are separate string columns for each checklist item. Nothing in
        ''' this row keeps them mutually exclusive. Setting one answer leaves the others as they
        ''' were, so a caller that wants a single answer has to clear the other columns itself.
        ''' </summary>
        Public Property ChkLst_LettSalUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettSalUnNecColumn), Me.dt750_088.ChkLst_LettSalUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_LettSalUnNecColumn), value, Me.dt750_088.ChkLst_LettSalUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_LettAccYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettAccYesColumn), Me.dt750_088.ChkLst_LettAccYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_LettAccYesColumn), value, Me.dt750_088.ChkLst_LettAccYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_LettAccNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettAccNoColumn), Me.dt750_088.ChkLst_LettAccNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_LettAccNoColumn), value, Me.dt750_088.ChkLst_LettAccNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_LettAccUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettAccUnNecColumn), Me.dt750_088.ChkLst_LettAccUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_LettAccUnNecColumn), value, Me.dt750_088.ChkLst_LettAccUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AbLasYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AbLasYesColumn), Me.dt750_088.ChkLst_AbLasYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AbLasYesColumn), value, Me.dt750_088.ChkLst_AbLasYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AbLasNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AbLasNoColumn), Me.dt750_088.ChkLst_AbLasNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AbLasNoColumn), value, Me.dt750_088.ChkLst_AbLasNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AbLasUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AbLasUnNecColumn), Me.dt750_088.ChkLst_AbLasUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AbLasUnNecColumn), value, Me.dt750_088.ChkLst_AbLasUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The change date is a plain string. This row does not parse or validate it, so any text
        ''' is stored as given. Ordering or comparing these values is textual, not chronological,
        ''' unless the stored format makes the two agree.
        ''' </summary>
        Public Property DatVarFornTmp() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.DatVarFornTmpColumn), Me.dt750_088.DatVarFornTmpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.DatVarFornTmpColumn), value, Me.dt750_088.DatVarFornTmpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The change time is kept in bridator own column and written independently of the date above.
        ''' Either one can change without the other, so a matching pair is the caller's
        ''' responsibility.
        ''' </summary>
        Public Property OraVarFornTmp() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.OraVarFornTmpColumn), Me.dt750_088.OraVarFornTmpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.OraVarFornTmpColumn), value, Me.dt750_088.OraVarFornTmpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the same three-answer layout as the letters and work permits, here for the
        ''' temporary supplier item whose change date and time are just above.
        ''' </summary>
        Public Property ChkLst_FornTempYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornTempYesColumn), Me.dt750_088.ChkLst_FornTempYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornTempYesColumn), value, Me.dt750_088.ChkLst_FornTempYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornTempNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornTempNoColumn), Me.dt750_088.ChkLst_FornTempNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornTempNoColumn), value, Me.dt750_088.ChkLst_FornTempNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornTempUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornTempUnNecColumn), Me.dt750_088.ChkLst_FornTempUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornTempUnNecColumn), value, Me.dt750_088.ChkLst_FornTempUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a second date and time pair, belonging to the IRP item that follows. The same
        ''' string rules apply, and it is independent of the pair above, so updating one pair never
        ''' touches the other.
        ''' </summary>
        Public Property DatVarFTmp_IRP() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.DatVarFTmp_IRPColumn), Me.dt750_088.DatVarFTmp_IRPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.DatVarFTmp_IRPColumn), value, Me.dt750_088.DatVarFTmp_IRPColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarFTmp_IRP() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.OraVarFTmp_IRPColumn), Me.dt750_088.OraVarFTmp_IRPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.OraVarFTmp_IRPColumn), value, Me.dt750_088.OraVarFTmp_IRPColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FTmp_IRPYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FTmp_IRPYesColumn), Me.dt750_088.ChkLst_FTmp_IRPYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FTmp_IRPYesColumn), value, Me.dt750_088.ChkLst_FTmp_IRPYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FTmp_IRPNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FTmp_IRPNoColumn), Me.dt750_088.ChkLst_FTmp_IRPNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FTmp_IRPNoColumn), value, Me.dt750_088.ChkLst_FTmp_IRPNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FTmp_IRPUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn), Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn), value, Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The supplier items repeat the yes, no and not-needed triple with no date columns of
        ''' their own in this row.
        ''' </summary>
        Public Property ChkLst_FornYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornYesColumn), Me.dt750_088.ChkLst_FornYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornYesColumn), value, Me.dt750_088.ChkLst_FornYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornNoColumn), Me.dt750_088.ChkLst_FornNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornNoColumn), value, Me.dt750_088.ChkLst_FornNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornUnNecColumn), Me.dt750_088.ChkLst_FornUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornUnNecColumn), value, Me.dt750_088.ChkLst_FornUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornIRAPYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornIRAPYesColumn), Me.dt750_088.ChkLst_FornIRAPYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornIRAPYesColumn), value, Me.dt750_088.ChkLst_FornIRAPYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornIRAPNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornIRAPNoColumn), Me.dt750_088.ChkLst_FornIRAPNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornIRAPNoColumn), value, Me.dt750_088.ChkLst_FornIRAPNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornIRAPUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornIRAPUnNecColumn), Me.dt750_088.ChkLst_FornIRAPUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornIRAPUnNecColumn), value, Me.dt750_088.ChkLst_FornIRAPUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each free "other" item carries a code and a description next to bridator answers. The first
        ''' two items have yes and no columns but no not-needed column, so this row cannot mark an
        ''' "other" item as not needed.
        ''' </summary>
        Public Property ChkLst_Altro01Cod() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro01CodColumn), Me.dt750_088.ChkLst_Altro01CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro01CodColumn), value, Me.dt750_088.ChkLst_Altro01CodColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The description is stored independently of the code. Nothing here checks that the two
        ''' belong together or that the code is unique among the "other" items.
        ''' </summary>
        Public Property ChkLst_Altro01Dex() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro01DexColumn), Me.dt750_088.ChkLst_Altro01DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro01DexColumn), value, Me.dt750_088.ChkLst_Altro01DexColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro01Yes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro01YesColumn), Me.dt750_088.ChkLst_Altro01YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro01YesColumn), value, Me.dt750_088.ChkLst_Altro01YesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro01No() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro01NoColumn), Me.dt750_088.ChkLst_Altro01NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro01NoColumn), value, Me.dt750_088.ChkLst_Altro01NoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The second "other" item uses the same layout as the first, with separate columns. Moving
        ''' an entry from one slot to the other means copying each of bridator columns.
        ''' </summary>
        Public Property ChkLst_Altro02Cod() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro02CodColumn), Me.dt750_088.ChkLst_Altro02CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro02CodColumn), value, Me.dt750_088.ChkLst_Altro02CodColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro02Dex() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro02DexColumn), Me.dt750_088.ChkLst_Altro02DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro02DexColumn), value, Me.dt750_088.ChkLst_Altro02DexColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro02Yes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro02YesColumn), Me.dt750_088.ChkLst_Altro02YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro02YesColumn), value, Me.dt750_088.ChkLst_Altro02YesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro02No() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro02NoColumn), Me.dt750_088.ChkLst_Altro02NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro02NoColumn), value, Me.dt750_088.ChkLst_Altro02NoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro03Cod() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro03CodColumn), Me.dt750_088.ChkLst_Altro03CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro03CodColumn), value, Me.dt750_088.ChkLst_Altro03CodColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro03Dex() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro03DexColumn), Me.dt750_088.ChkLst_Altro03DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro03DexColumn), value, Me.dt750_088.ChkLst_Altro03DexColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
