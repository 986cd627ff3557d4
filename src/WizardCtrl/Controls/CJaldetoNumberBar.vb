Namespace WizardCtrl.Controls
''' <summary>
''' Step indicator: draws the numbers 1 to Steps in equal cells and marks the one equal to State
''' in bold white on a filled circle; State 0 marks none.
''' </summary>
Public Class CJaldetoNumberBar
    Inherits UserControl

    ''' <summary>
    ''' Number of cells drawn; the paint handler divides the width by it and draws the numbers 1
    ''' through this value.
    ''' </summary>
    Private m_Steps As Integer
    ''' <summary>
    ''' Step drawn as marked; a value outside 1 to m_Steps matches no cell, so no number is marked.
    ''' </summary>
    Private m_State As Integer

    Public Property Steps() As Integer
        Get
            Return m_Steps
        End Get
        Set(ByVal Value As Integer)
            m_Steps = Value
            ' Invalidate queues a repaint so the new cell count shows without the host asking for
            ' one.
            Me.Invalidate()
        End Set
    End Property
    Public Property State() As Integer
        Get
            Return m_State
        End Get
        Set(ByVal Value As Integer)
            m_State = Value
            Me.Invalidate()
        End Set
    End Property

    Private Sub CJaldetoNumberBar_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        ' Each step gets an equal share of the width, e.g. 300 px over 3 steps gives 100 px cells;
        ' with m_Steps at 0 the loop below runs no times and nothing is drawn.
        Dim cellWidth As Single = CSng(Me.ClientSize.Width / m_Steps)
        Dim cellHeight As Single = Me.ClientSize.Height
        ' The circle fits the smaller side less 4 px, leaving 2 px on each side: a 100 by 30 cell
        ' gives a 26 px circle.
        Dim diameter As Single = Math.Min(cellWidth, cellHeight) - 4

        ' Using disposes the format, font and brush once every cell is painted.
        Using fmt As New StringFormat(), boldFont As New Font(Me.Font, FontStyle.Bold), brush As New SolidBrush(Me.ForeColor)
            fmt.Alignment = StringAlignment.Center
            fmt.LineAlignment = StringAlignment.Center
            For i As Integer = 1 To m_Steps
                Dim cell As New RectangleF((i - 1) * cellWidth, 0, cellWidth, cellHeight)
                If i = m_State Then
                    ' The circle is centred in its cell; for cell 2 of the example it starts at
                    ' 100 + (100 - 26) / 2 = 137.
                    e.Graphics.FillEllipse(brush, cell.X + (cellWidth - diameter) / 2, (cellHeight - diameter) / 2, diameter, diameter)
                    e.Graphics.DrawString(CStr(i), boldFont, Brushes.White, cell, fmt)
                Else
                    e.Graphics.DrawString(CStr(i), Me.Font, brush, cell, fmt)
                End If
            Next
        End Using
    End Sub
End Class
End Namespace
