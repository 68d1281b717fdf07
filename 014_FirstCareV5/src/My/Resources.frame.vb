Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Module Resources

        ''' <summary>The 日常業務 tab button's normal image while mail waits unshown (RunNew_タブボタン_タブシート).</summary>
        Friend ReadOnly Property V6_タブボタン_k5_日常業務_通常＿メール() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務_通常＿メール")
            End Get
        End Property

    End Module
End Namespace
