Option Strict Off
Option Explicit On

Imports System

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
    Inherits DataSetBase

#Region "Nested row and table classes"

    Partial Public Class _750_027Row
        Inherits DataRowBase


        ''' <summary>
        ''' Read-only accessor with a caller-chosen sign flag. There is no parameterless read/write
        ''' form of N14LavAut alongside it, so this column cannot be written through a typed setter.
        ''' </summary>
        Public ReadOnly Property N14LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N14LavAutColumn), dt750_027.N14LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Flag column held as Short rather than Long. Unlike the amount columns, bridator getter has no
        ''' sign option and bridator setter validates the value.
        ''' </summary>
        Public Property N15RipCFC() As Short
            Get
                Return GetFieldShort(Me.Item(dt750_027.N15RipCFCColumn), dt750_027.N15RipCFCColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Value.ToString must be a substring of "0|1". For a Short only "0" and "1" pass:
                ' "10", "-1" and "01" do not match, and "|" can never come from a number. So this
                ' accepts exactly 0 and 1.
                If Not "0|1".Contains(Value.ToString) Then
                    ' On a rejected value a modal message box is shown and the setter returns
                    ' normally, with no exception. The column keeps bridator previous content, so a
                    ' caller cannot tell from the call alone that the assignment was dropped.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N15RipCFC della tabella 750_027", Value.ToString))
                Else
                    ' Only 0 or 1 reach this point, so the stored flag is always one of the values
                    ' offered by the associated combo.
                    SetField(Of Short)(Me.Item(dt750_027.N15RipCFCColumn), Value, dt750_027.N15RipCFCColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Every amount column from here on comes as an overloaded pair. The parameterless form
        ''' reads and writes, and the form taking bolNegative only reads. The parameterless getter
        ''' passes False, so N15c1 and N15c1(False) always return the same value.
        ''' </summary>
        Public Property N15c1() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c1Column), dt750_027.N15c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The amount setters store the value as given, with no range or sign check. The
                ' sign option exists only on the read side.
                SetField(Of Long)(Me.Item(dt750_027.N15c1Column), Value, dt750_027.N15c1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Calling the property with an argument selects this read-only overload, so N15c1(True) =
        ''' x does not compile. Writes must use the parameterless form.
        ''' </summary>
        Public ReadOnly Property N15c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c1Column), dt750_027.N15c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N15c2() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c2Column), dt750_027.N15c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N15c2Column), Value, dt750_027.N15c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N15c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c2Column), dt750_027.N15c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N15c3() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c3Column), dt750_027.N15c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N15c3Column), Value, dt750_027.N15c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N15c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c3Column), dt750_027.N15c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pair pattern as the N15cN columns. The column is named separately from them and is
        ''' not derived from them here.
        ''' </summary>
        Public Property N15UtiDistr_Ires() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15UtiDistr_IresColumn), dt750_027.N15UtiDistr_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N15UtiDistr_IresColumn), Value, dt750_027.N15UtiDistr_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N15UtiDistr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15UtiDistr_IresColumn), dt750_027.N15UtiDistr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N15c4() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c4Column), dt750_027.N15c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N15c4Column), Value, dt750_027.N15c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N15c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N15c4Column), dt750_027.N15c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N18c1 through N18c7 follow the same read/write plus signed read-only pattern, with no
        ''' cross-field checks among them.
        ''' </summary>
        Public Property N18c1() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c1Column), dt750_027.N18c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c1Column), Value, dt750_027.N18c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c1Column), dt750_027.N18c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c2() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c2Column), dt750_027.N18c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c2Column), Value, dt750_027.N18c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c2Column), dt750_027.N18c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c3() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c3Column), dt750_027.N18c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c3Column), Value, dt750_027.N18c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c3Column), dt750_027.N18c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c4() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c4Column), dt750_027.N18c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c4Column), Value, dt750_027.N18c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c4Column), dt750_027.N18c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c5() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c5Column), dt750_027.N18c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c5Column), Value, dt750_027.N18c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c5Column), dt750_027.N18c5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c6() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c6Column), dt750_027.N18c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c6Column), Value, dt750_027.N18c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c6Column), dt750_027.N18c6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N18c7() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c7Column), dt750_027.N18c7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N18c7Column), Value, dt750_027.N18c7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N18c7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N18c7Column), dt750_027.N18c7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N22c1 and N22c2 use the same pattern. Nothing here ties their values to the N15 or N18
        ''' columns.
        ''' </summary>
        Public Property N22c1() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N22c1Column), dt750_027.N22c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N22c1Column), Value, dt750_027.N22c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N22c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N22c1Column), dt750_027.N22c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N22c2() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N22c2Column), dt750_027.N22c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.N22c2Column), Value, dt750_027.N22c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N22c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.N22c2Column), dt750_027.N22c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CreImp_RF, CreImp_RG, CreImp_RH and CreImp_Altro are independent columns. Setting any of
        ''' them does not change CreImp_Tot.
        ''' </summary>
        Public Property CreImp_RF() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RFColumn), dt750_027.CreImp_RFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_RFColumn), Value, dt750_027.CreImp_RFColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreImp_RF(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RFColumn), dt750_027.CreImp_RFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreImp_RG() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RGColumn), dt750_027.CreImp_RGColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_RGColumn), Value, dt750_027.CreImp_RGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreImp_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RGColumn), dt750_027.CreImp_RGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreImp_RH() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RHColumn), dt750_027.CreImp_RHColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_RHColumn), Value, dt750_027.CreImp_RHColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreImp_RH(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_RHColumn), dt750_027.CreImp_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreImp_Altro() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_AltroColumn), dt750_027.CreImp_AltroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_AltroColumn), Value, dt750_027.CreImp_AltroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreImp_Altro(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_AltroColumn), dt750_027.CreImp_AltroColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CreImp_Tot is stored like any other column, and neither this setter nor the component
        ''' setters recompute it. If it must equal RF + RG + RH + Altro, for example 100 + 50 + 0 +
        ''' 25 = 175, whoever writes the components must also write the total.
        ''' </summary>
        Public Property CreImp_Tot() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_TotColumn), dt750_027.CreImp_TotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.CreImp_TotColumn), Value, dt750_027.CreImp_TotColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The sign flag is applied to the stored total as read, not to a sum rebuilt from the
        ''' components.
        ''' </summary>
        Public ReadOnly Property CreImp_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.CreImp_TotColumn), dt750_027.CreImp_TotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' AltriCre_RF, AltriCre_RG and AltriCre_RH have no total column in this row, unlike the
        ''' CreImp group.
        ''' </summary>
        Public Property AltriCre_RF() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RFColumn), dt750_027.AltriCre_RFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.AltriCre_RFColumn), Value, dt750_027.AltriCre_RFColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriCre_RF(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RFColumn), dt750_027.AltriCre_RFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriCre_RG() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RGColumn), dt750_027.AltriCre_RGColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.AltriCre_RGColumn), Value, dt750_027.AltriCre_RGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriCre_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RGColumn), dt750_027.AltriCre_RGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriCre_RH() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RHColumn), dt750_027.AltriCre_RHColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me.Item(dt750_027.AltriCre_RHColumn), Value, dt750_027.AltriCre_RHColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriCre_RH(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_027.AltriCre_RHColumn), dt750_027.AltriCre_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

#End Region

End Class
