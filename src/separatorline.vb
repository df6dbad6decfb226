''' <summary>
''' Draws an etched horizontal rule: a button-shadow line on the top pixel row, with a
''' button-highlight line beneath it.
''' </summary>
Public Class separatorline

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
    
    e.Graphics.DrawLine(System.Drawing.SystemPens.ButtonShadow, 0, 0, Width, 0)
    e.Graphics.DrawLine(System.Drawing.SystemPens.ButtonHighlight, 0, 1, Width, 1)
 
End Sub
End Class
