Namespace My.Resources

    ''' <summary>
    ''' The pictures and sounds of Resources.resx, by the names that the code asks for.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Bid_Euchre.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property DA1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DA1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DA"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DK1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DK1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DK"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DQ1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DQ1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DQ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DQ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DJ1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DJ1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DJ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DJ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property D101() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("D101"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property D10() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("D10"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property D91() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("D91"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property D9() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("D9"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CA1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CA1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CA"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CK1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CK1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CK"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CQ1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CQ1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CQ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CQ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CJ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CJ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CJ1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CJ1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C101() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C101"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C10() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C10"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C91() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C91"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C9() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C9"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HA1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HA1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HA"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HK1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HK1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HK"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HQ1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HQ1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HQ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HQ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HJ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HJ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property H101() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("H101"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property H10() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("H10"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property H91() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("H91"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property H9() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("H9"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SA1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SA1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SA"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SK1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SK1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SK"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SQ1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SQ1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SQ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SQ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SJ1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SJ1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property S101() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("S101"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property S10() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("S10"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property S91() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("S91"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property S9() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("S9"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardBack() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CardBack"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardBackNorth() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CardBackNorth"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardBackEast() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CardBackEast"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardBackWest() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CardBackWest"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DIAMONDSIMAGE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DIAMONDSIMAGE"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CLUBSIMAGE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CLUBSIMAGE"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HEARTSIMAGE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HEARTSIMAGE"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SPADESIMAGE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SPADESIMAGE"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NOSUITIMAGE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NOSUITIMAGE"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardDeal1() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("CardDeal1")
            End Get
        End Property

        Friend ReadOnly Property playcard() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("playcard")
            End Get
        End Property

        Friend ReadOnly Property shuffle() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("shuffle")
            End Get
        End Property

        Friend ReadOnly Property ringout() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("ringout")
            End Get
        End Property
    End Module

End Namespace
