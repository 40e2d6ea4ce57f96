Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_355
    Inherits DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' Each amount has two forms under one name: this read/write property and a read-only
        ''' overload that takes bolNegative. Visual Basic tells them apart only by their argument
        ''' lists, so a second parameterless property with the same name will not compile.
        ''' </summary>
        Public Property F6_CompPos_AmmortUni() As Long
            Get
                ' Passing False makes this getter return the same as F6_CompPos_AmmortUni(False).
                ' For any other sign handling, callers must use the overload. Me(column) passes
                ' the raw cell, which is DBNull.Value when the field is empty, so that case is
                ' left to GetFieldlong. On a deleted row, the indexer throws before GetFieldlong
                ' is called.
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_AmmortUniColumn), dt750_355.F6_CompPos_AmmortUniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter has no bolNegative, so this class hands the caller's value to
                ' SetField as given, whatever bridator sign. The cell and the name both come from the
                ' same column object, and they must stay paired when this pattern is copied.
                Me.SetField(Me(dt750_355.F6_CompPos_AmmortUniColumn), Value, dt750_355.F6_CompPos_AmmortUniColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload has no setter, so every write for this amount goes through the
        ''' parameterless form.
        ''' </summary>
        Public ReadOnly Property F6_CompPos_AmmortUni(ByVal bolNegative As Boolean) As Long
            Get
                ' It reads the same cell and column name as the parameterless getter; only the
                ' flag differs.
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_AmmortUniColumn), dt750_355.F6_CompPos_AmmortUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F6_CompPos_RettifUni() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_RettifUniColumn), dt750_355.F6_CompPos_RettifUniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F6_CompPos_RettifUniColumn), Value, dt750_355.F6_CompPos_RettifUniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F6_CompPos_RettifUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_RettifUniColumn), dt750_355.F6_CompPos_RettifUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F6_CompPos_AccantUni() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_AccantUniColumn), dt750_355.F6_CompPos_AccantUniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F6_CompPos_AccantUniColumn), Value, dt750_355.F6_CompPos_AccantUniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F6_CompPos_AccantUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_AccantUniColumn), dt750_355.F6_CompPos_AccantUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotUnico is a column of bridator own. Nothing in this class derives it from AmmortUni,
        ''' RettifUni or AccantUni, and their setters do not touch it. Callers must keep it
        ''' consistent themselves.
        ''' </summary>
        Public Property F6_CompPos_TotUnico() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_TotUnicoColumn), dt750_355.F6_CompPos_TotUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F6_CompPos_TotUnicoColumn), Value, dt750_355.F6_CompPos_TotUnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F6_CompPos_TotUnico(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_TotUnicoColumn), dt750_355.F6_CompPos_TotUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' F7_PlusvAut_c1 and F7_PlusvAut are separate columns. Writing one through this class
        ''' leaves the other unchanged.
        ''' </summary>
        Public Property F7_PlusvAut_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F7_PlusvAut_c1Column), dt750_355.F7_PlusvAut_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F7_PlusvAut_c1Column), Value, dt750_355.F7_PlusvAut_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F7_PlusvAut_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F7_PlusvAut_c1Column), dt750_355.F7_PlusvAut_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F7_PlusvAut() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F7_PlusvAutColumn), dt750_355.F7_PlusvAutColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F7_PlusvAutColumn), Value, dt750_355.F7_PlusvAutColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F7_PlusvAut(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F7_PlusvAutColumn), dt750_355.F7_PlusvAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F8_ContrAut() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F8_ContrAutColumn), dt750_355.F8_ContrAutColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F8_ContrAutColumn), Value, dt750_355.F8_ContrAutColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F8_ContrAut(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F8_ContrAutColumn), dt750_355.F8_ContrAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This total is stored like every other amount and is read back as it was last set, not
        ''' recomputed here.
        ''' </summary>
        Public Property F9_RedDetTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F9_RedDetTOTColumn), dt750_355.F9_RedDetTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F9_RedDetTOTColumn), Value, dt750_355.F9_RedDetTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F9_RedDetTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F9_RedDetTOTColumn), dt750_355.F9_RedDetTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F10_ReddImmobiliTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F10_ReddImmobiliTOTColumn), dt750_355.F10_ReddImmobiliTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F10_ReddImmobiliTOTColumn), Value, dt750_355.F10_ReddImmobiliTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F10_ReddImmobiliTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F10_ReddImmobiliTOTColumn), dt750_355.F10_ReddImmobiliTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F11_SpeImmobili() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F11_SpeImmobiliColumn), dt750_355.F11_SpeImmobiliColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F11_SpeImmobiliColumn), Value, dt750_355.F11_SpeImmobiliColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F11_SpeImmobili(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F11_SpeImmobiliColumn), dt750_355.F11_SpeImmobiliColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F12_AdegParStudi() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F12_AdegParStudiColumn), dt750_355.F12_AdegParStudiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F12_AdegParStudiColumn), Value, dt750_355.F12_AdegParStudiColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F12_AdegParStudi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F12_AdegParStudiColumn), dt750_355.F12_AdegParStudiColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This property and F12_AdegParStudi share the F12 prefix, but each reads and writes only
        ''' bridator own column.
        ''' </summary>
        Public Property F12_RicNoAnnotati() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F12_RicNoAnnotatiColumn), dt750_355.F12_RicNoAnnotatiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F12_RicNoAnnotatiColumn), Value, dt750_355.F12_RicNoAnnotatiColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F12_RicNoAnnotati(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F12_RicNoAnnotatiColumn), dt750_355.F12_RicNoAnnotatiColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F13_Rim92_92b_93_94() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F13_Rim92_92b_93_94Column), dt750_355.F13_Rim92_92b_93_94Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F13_Rim92_92b_93_94Column), Value, dt750_355.F13_Rim92_92b_93_94Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F13_Rim92_92b_93_94(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F13_Rim92_92b_93_94Column), dt750_355.F13_Rim92_92b_93_94Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F14_CompAmmNoCorr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F14_CompAmmNoCorrColumn), dt750_355.F14_CompAmmNoCorrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F14_CompAmmNoCorrColumn), Value, dt750_355.F14_CompAmmNoCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F14_CompAmmNoCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F14_CompAmmNoCorrColumn), dt750_355.F14_CompAmmNoCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' F15_IntArt_96_61 and F15_IntTOT are independent columns. Setting one does not update the
        ''' other here.
        ''' </summary>
        Public Property F15_IntArt_96_61() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F15_IntArt_96_61Column), dt750_355.F15_IntArt_96_61Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F15_IntArt_96_61Column), Value, dt750_355.F15_IntArt_96_61Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F15_IntArt_96_61(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F15_IntArt_96_61Column), dt750_355.F15_IntArt_96_61Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F15_IntTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F15_IntTOTColumn), dt750_355.F15_IntTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F15_IntTOTColumn), Value, dt750_355.F15_IntTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F15_IntTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F15_IntTOTColumn), dt750_355.F15_IntTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F16_ImpIndedTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F16_ImpIndedTOTColumn), dt750_355.F16_ImpIndedTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F16_ImpIndedTOTColumn), Value, dt750_355.F16_ImpIndedTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F16_ImpIndedTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F16_ImpIndedTOTColumn), dt750_355.F16_ImpIndedTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' F17_Oneri_c1 and F17_OneriTOT are independent columns. Neither setter writes to the
        ''' other.
        ''' </summary>
        Public Property F17_Oneri_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F17_Oneri_c1Column), dt750_355.F17_Oneri_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F17_Oneri_c1Column), Value, dt750_355.F17_Oneri_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F17_Oneri_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F17_Oneri_c1Column), dt750_355.F17_Oneri_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F17_OneriTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F17_OneriTOTColumn), dt750_355.F17_OneriTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F17_OneriTOTColumn), Value, dt750_355.F17_OneriTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F17_OneriTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F17_OneriTOTColumn), dt750_355.F17_OneriTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F18_SpeseArt164() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F18_SpeseArt164Column), dt750_355.F18_SpeseArt164Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F18_SpeseArt164Column), Value, dt750_355.F18_SpeseArt164Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F18_SpeseArt164(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F18_SpeseArt164Column), dt750_355.F18_SpeseArt164Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' When adding an amount, copy both overloads. Change the column in the getter's two
        ''' references, the setter's two references and the overload's two references, so that no
        ''' accessor reads one column while naming another.
        ''' </summary>
        Public Property F19_MinusvNeg() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F19_MinusvNegColumn), dt750_355.F19_MinusvNegColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F19_MinusvNegColumn), Value, dt750_355.F19_MinusvNegColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F19_MinusvNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F19_MinusvNegColumn), dt750_355.F19_MinusvNegColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
