Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class X805IPRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Pattern used by all Decimal properties of the row: a failed read cast gives 0, and
        ''' writing 0 clears the field to DBNull.
        ''' </summary>
        Public Property X805_SpeTrasCorrVarDim3 As Decimal
            Get
                ' An empty field holds DBNull, and casting DBNull to Decimal throws
                ' InvalidCastException. That exception is how an empty field comes back as 0 here.
                Try 
                    ' Only InvalidCastException is caught. Any other exception from this read
                    ' reaches the caller, for example the NullReferenceException raised when
                    ' dtX805IP is Nothing.
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarDim3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    ' A 0 returned here cannot be told apart from an empty field, because the
                    ' setter never stores 0. Only checking the column for DBNull shows whether the
                    ' field is empty.
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                ' Zero is written as DBNull, so the column holds either a nonzero amount or
                ' DBNull. For example, setting 0.00 and reading back gives 0 through the catch,
                ' while setting -150.5 stores and returns -150.5.
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim3Column) = Global.System.Convert.DBNull
                Else
                    ' Negative amounts are kept as given; only a value equal to zero is turned
                    ' into DBNull.
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim3Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same rules as X805_SpeTrasCorrVarDim3: a failed read gives 0, writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_ReddimpDetforf As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ReddimpDetforfColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_ReddimpDetforfColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ReddimpDetforfColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_RetCompAltSomme As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_RetCompAltSommeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_RetCompAltSommeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_RetCompAltSommeColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_IntPassivi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IntPassiviColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_IntPassiviColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IntPassiviColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_CorrAgrM1 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CorrAgrM1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_CorrAgrM1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CorrAgrM1Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_AcqxProdM1 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AcqxProdM1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_AcqxProdM1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AcqxProdM1Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_CostiAttEsRettc1 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CostiAttEsRettc1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_CostiAttEsRettc1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CostiAttEsRettc1Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_ValProdS1C2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ValProdS1C2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_ValProdS1C2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ValProdS1C2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_ValProdS2C2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ValProdS2C2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_ValProdS2C2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ValProdS2C2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_ValProdS3C2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ValProdS3C2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_ValProdS3C2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ValProdS3C2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_ValProdS4C2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ValProdS4C2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_ValProdS4C2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ValProdS4C2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_ValProdS4MIIC2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ValProdS4MIIC2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_ValProdS4MIIC2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ValProdS4MIIC2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_ValProdS5C2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ValProdS5C2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_ValProdS5C2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ValProdS5C2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Pattern used by all Boolean properties of the row: an empty field reads False, and
        ''' writing False clears the field.
        ''' </summary>
        Public Property X805_RipAnnoPrec1 As Boolean
            Get
                Try 
                    ' Casting DBNull to Boolean throws InvalidCastException, which the catch below
                    ' turns into False.
                    Return CType(Me(Me.dtX805IP.X805_RipAnnoPrec1Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    ' CType(0, Boolean) is False.
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                ' False is stored as DBNull, so this column holds only True or DBNull, and a
                ' stored False is never written by this property.
                If (value = false) Then
                    Me(Me.dtX805IP.X805_RipAnnoPrec1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_RipAnnoPrec1Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_CostiPrecBis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CostiPrecBisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_CostiPrecBisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CostiPrecBisColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_CostiLavAssPrec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CostiLavAssPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_CostiLavAssPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CostiLavAssPrecColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same rules as X805_RipAnnoPrec1: an empty field reads False, writing False stores
        ''' DBNull.
        ''' </summary>
        Public Property X805_RipAnnoPrec2 As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_RipAnnoPrec2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX805IP.X805_RipAnnoPrec2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_RipAnnoPrec2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_OneriFinPrecBis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_OneriFinPrecBisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_OneriFinPrecBisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_OneriFinPrecBisColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_OneriFinPrec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_OneriFinPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_OneriFinPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_OneriFinPrecColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_IS1c2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IS1c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_IS1c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IS1c2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_IS11c1 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IS11c1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_IS11c1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IS11c1Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An empty field reads False; writing False stores DBNull.
        ''' </summary>
        Public Property X805_RipIS11c2 As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_RipIS11c2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX805IP.X805_RipIS11c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_RipIS11c2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_IS11c2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IS11c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_IS11c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IS11c2Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_IS17DaContab As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IS17DaContabColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_IS17DaContabColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IS17DaContabColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_IS18DaContab As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IS18DaContabColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_IS18DaContabColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IS18DaContabColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An empty field reads False; writing False stores DBNull.
        ''' </summary>
        Public Property X805_IS33Opzione As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IS33OpzioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX805IP.X805_IS33OpzioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IS33OpzioneColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An empty field reads False; writing False stores DBNull.
        ''' </summary>
        Public Property X805_IrapPerIres As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IrapPerIresColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX805IP.X805_IrapPerIresColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IrapPerIresColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_ValProdEsclPat As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ValProdEsclPatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_ValProdEsclPatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ValProdEsclPatColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_PlusvEsclPat As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_PlusvEsclPatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_PlusvEsclPatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_PlusvEsclPatColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_PatentAgevPrec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_PatentAgevPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_PatentAgevPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_PatentAgevPrecColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_AltVarAumAdStudi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AltVarAumAdStudiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_AltVarAumAdStudiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AltVarAumAdStudiColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_Filler01 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Filler01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_Filler01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Filler01Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_Filler02 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Filler02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_Filler02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Filler02Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed read gives 0; writing 0 stores DBNull.
        ''' </summary>
        Public Property X805_Filler03 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Filler03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX805IP.X805_Filler03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Filler03Column) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class
