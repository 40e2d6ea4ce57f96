Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' In this file N10ReddPerd is exposed only through this flagged, read-only getter. Callers
        ''' must choose the negative handling explicitly and cannot assign the field through it.
        ''' </summary>
        Public ReadOnly Property N10ReddPerd(bolNegative As Boolean) As Long
            Get
                ' The cell is fetched through the row's default indexer by DataColumn object
                ' rather than by name. The column name is passed separately, and both come from
                ' the same DataColumn, so they stay in step if the column is renamed.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N10ReddPerdColumn), Me.dt750_027.N10ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each Long field below follows one pattern: a read/write property whose getter passes
        ''' False as the negative flag, plus a read-only overload that takes the flag. TotReddPer
        ''' and TotReddPer(False) therefore return the same value, and only the True case can
        ''' differ.
        ''' </summary>
        Public Property TotReddPer() As Long
            Get
                ' False is fixed here, so code that needs the negative handling must call the
                ' overload instead of this getter.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotReddPerColumn), Me.dt750_027.TotReddPerColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                ' SetField receives the current cell value, the new value and the column name
                ' together. Any check, conversion or change tracking on assignment happens in the
                ' base class, not in this property.
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotReddPerColumn), Value, Me.dt750_027.TotReddPerColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB tells this overload apart from the read/write property by bridator Boolean argument, which
        ''' is why the two can share a name. Because it is parameterized and read-only, it cannot be
        ''' the target of an assignment.
        ''' </summary>
        Public ReadOnly Property TotReddPer(bolNegative As Boolean) As Long
            Get
                ' The flag is passed through unchanged, and bridator effect is decided entirely by
                ' GetFieldlong.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotReddPerColumn), Me.dt750_027.TotReddPerColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotRitAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotRitAccColumn), Me.dt750_027.TotRitAccColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotRitAccColumn), Value, Me.dt750_027.TotRitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotRitAcc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotRitAccColumn), Me.dt750_027.TotRitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotImpPag() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotImpPagColumn), Me.dt750_027.TotImpPagColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotImpPagColumn), Value, Me.dt750_027.TotImpPagColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpPag(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotImpPagColumn), Me.dt750_027.TotImpPagColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotAltri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotAltriColumn), Me.dt750_027.TotAltriColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotAltriColumn), Value, Me.dt750_027.TotAltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotAltri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotAltriColumn), Me.dt750_027.TotAltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N11ReddPerd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N11ReddPerdColumn), Me.dt750_027.N11ReddPerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N11ReddPerdColumn), Value, Me.dt750_027.N11ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N11ReddPerd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N11ReddPerdColumn), Me.dt750_027.N11ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N11RitAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N11RitAccColumn), Me.dt750_027.N11RitAccColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N11RitAccColumn), Value, Me.dt750_027.N11RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N11RitAcc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N11RitAccColumn), Me.dt750_027.N11RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Unlike the Long fields, SezM is read through GetFieldString, which takes no negative
        ''' flag, so there is no flagged variant of this getter.
        ''' </summary>
        Public Property SezM() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.SezMColumn), Me.dt750_027.SezMColumn.ColumnName)
            End Get
            Set(Value As String)
                ' Assigning Nothing or an empty string passes that value to SetField as is, and
                ' this property adds no conversion.
                MyBase.SetField(Of String)(Me(Me.dt750_027.SezMColumn), Value, Me.dt750_027.SezMColumn.ColumnName)
            End Set
        End Property
        Public Property TassSepAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TassSepAccColumn), Me.dt750_027.TassSepAccColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TassSepAccColumn), Value, Me.dt750_027.TassSepAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TassSepAcc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TassSepAccColumn), Me.dt750_027.TassSepAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N12() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N12Column), Me.dt750_027.N12Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N12Column), Value, Me.dt750_027.N12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N12(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N12Column), Me.dt750_027.N12Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N13daRF, N13daRG, N13daRH and N13 are separate columns. Each setter writes only bridator own
        ''' column, so changing one of them leaves the others untouched.
        ''' </summary>
        Public Property N13daRF() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRFColumn), Me.dt750_027.N13daRFColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N13daRFColumn), Value, Me.dt750_027.N13daRFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N13daRF(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRFColumn), Me.dt750_027.N13daRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N13daRG() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRGColumn), Me.dt750_027.N13daRGColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N13daRGColumn), Value, Me.dt750_027.N13daRGColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N13daRG(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRGColumn), Me.dt750_027.N13daRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N13daRH() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRHColumn), Me.dt750_027.N13daRHColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N13daRHColumn), Value, Me.dt750_027.N13daRHColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N13daRH(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13daRHColumn), Me.dt750_027.N13daRHColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N13 is not recomputed here when the N13da* fields change, and the Tot* fields are not
        ''' recomputed when their components change. Callers that rely on such totals must set them
        ''' themselves.
        ''' </summary>
        Public Property N13() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13Column), Me.dt750_027.N13Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N13Column), Value, Me.dt750_027.N13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N13(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N13Column), Me.dt750_027.N13Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The N14 fields follow the same paired pattern. For example, N14DaRGPerd(True) and
        ''' N14DaRGPerd may return different values for the same cell, while N14DaRGPerd(False)
        ''' always equals N14DaRGPerd.
        ''' </summary>
        Public Property N14DaRGPerd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRGPerdColumn), Me.dt750_027.N14DaRGPerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRGPerdColumn), Value, Me.dt750_027.N14DaRGPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRGPerd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRGPerdColumn), Me.dt750_027.N14DaRGPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRFPerd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdColumn), Me.dt750_027.N14DaRFPerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRFPerdColumn), Value, Me.dt750_027.N14DaRFPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRFPerd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdColumn), Me.dt750_027.N14DaRFPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRFPerdIll() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIllColumn), Me.dt750_027.N14DaRFPerdIllColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRFPerdIllColumn), Value, Me.dt750_027.N14DaRFPerdIllColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRFPerdIll(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIllColumn), Me.dt750_027.N14DaRFPerdIllColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRD15Perd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRD15PerdColumn), Me.dt750_027.N14DaRD15PerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRD15PerdColumn), Value, Me.dt750_027.N14DaRD15PerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRD15Perd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRD15PerdColumn), Me.dt750_027.N14DaRD15PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRF64Perd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRF64PerdColumn), Me.dt750_027.N14DaRF64PerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRF64PerdColumn), Value, Me.dt750_027.N14DaRF64PerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRF64Perd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRF64PerdColumn), Me.dt750_027.N14DaRF64PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRG32Perd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRG32PerdColumn), Me.dt750_027.N14DaRG32PerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRG32PerdColumn), Value, Me.dt750_027.N14DaRG32PerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRG32Perd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRG32PerdColumn), Me.dt750_027.N14DaRG32PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DaRH10Perd() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRH10PerdColumn), Me.dt750_027.N14DaRH10PerdColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DaRH10PerdColumn), Value, Me.dt750_027.N14DaRH10PerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DaRH10Perd(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRH10PerdColumn), Me.dt750_027.N14DaRH10PerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DiPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DiPeriodoColumn), Me.dt750_027.N14DiPeriodoColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14DiPeriodoColumn), Value, Me.dt750_027.N14DiPeriodoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14DiPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DiPeriodoColumn), Me.dt750_027.N14DiPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14Piena() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14PienaColumn), Me.dt750_027.N14PienaColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14PienaColumn), Value, Me.dt750_027.N14PienaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N14Piena(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14PienaColumn), Me.dt750_027.N14PienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' In this file N14LavAut is exposed only as a read/write property, and bridator getter always
        ''' reads with the flag False.
        ''' </summary>
        Public Property N14LavAut() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14LavAutColumn), Me.dt750_027.N14LavAutColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N14LavAutColumn), Value, Me.dt750_027.N14LavAutColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
