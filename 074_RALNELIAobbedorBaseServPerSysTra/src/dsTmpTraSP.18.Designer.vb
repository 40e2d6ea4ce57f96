Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits System.Data.DataRow
        
        Public Property X803_ProvEse_c1 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ProvEse_c1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ProvEse_c1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ProvEse_c1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_InsusRimanenze As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_InsusRimanenzeColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(False,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX803RG.X803_InsusRimanenzeColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_InsusRimanenzeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimFinaliArt92 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimFinaliArt92Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimFinaliArt92Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimFinaliArt92Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimFinaliArt93 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimFinaliArt93Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimFinaliArt93Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimFinaliArt93Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimFinaliArt94 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimFinaliArt94Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimFinaliArt94Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimFinaliArt94Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimFinAggi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimFinAggiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimFinAggiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimFinAggiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler06 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler06Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler06Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler06Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_S24_c1Num As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S24_c1NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_S24_c1NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S24_c1NumColumn) = Left(value,3)
                End If
            End Set
        End Property
        
        Public Property X803_S24_c2Imp As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S24_c2ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S24_c2ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S24_c2ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S24_c3Num As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S24_c3NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_S24_c3NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S24_c3NumColumn) = Left(value,3)
                End If
            End Set
        End Property
        
        Public Property X803_S24_c4Imp As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S24_c4ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S24_c4ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S24_c4ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S25_c1Num As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S25_c1NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_S25_c1NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S25_c1NumColumn) = Left(value,3)
                End If
            End Set
        End Property
        
        Public Property X803_S25_c2Imp As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S25_c2ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S25_c2ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S25_c2ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S25_c3Num As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S25_c3NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_S25_c3NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S25_c3NumColumn) = Left(value,3)
                End If
            End Set
        End Property
        
        Public Property X803_S25_c4Imp As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S25_c4ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S25_c4ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S25_c4ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpNewCostEsPrec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpNewCostEsPrecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpNewCostEsPrecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpNewCostEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpNewCostEsCorr As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpNewCostEsCorrColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpNewCostEsCorrColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpNewCostEsCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S118_c2Minusv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S118_c2MinusvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S118_c2MinusvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S118_c2MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S119_c2Minusv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S119_c2MinusvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S119_c2MinusvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S119_c2MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S119_c4Minusv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S119_c4MinusvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S119_c4MinusvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S119_c4MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S119_c5Dividendi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S119_c5DividendiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S119_c5DividendiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S119_c5DividendiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_TraVariazione As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_TraVariazioneColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(False,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX803RG.X803_TraVariazioneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_TraVariazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S120VarCritVal As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S120VarCritValColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(False,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX803RG.X803_S120VarCritValColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S120VarCritValColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_TotaleErog As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_TotaleErogColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_TotaleErogColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_TotaleErogColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettA As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettAColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettAColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettAColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettB As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettBColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettBColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettBColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettD As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettDColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettDColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettDColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettG As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettGColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettGColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettGColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettH As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettHColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettHColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettHColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettO As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettOColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettOColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettOColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettO_ter As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettO_terColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettO_terColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettO_terColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettDed As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettDedColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettDedColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler07 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler07Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler07Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler07Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler08 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler08Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler08Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler08Column) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class
