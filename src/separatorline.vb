Public Class separatorline

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
    
    ' Shadow over highlight gives an etched line and needs two pixels of height.
    e.Graphics.DrawLine(New Pen(System.Drawing.SystemColors.ButtonShadow), 0, 0, Width, 0)
    e.Graphics.DrawLine(New Pen(System.Drawing.SystemColors.ButtonHighlight), 0, 1, Width, 1)
 
End Sub
End Class
