''' <summary>
'''		AddressLabelReport の概要の説明です。
''' </summary>
Partial Public Class AddressLabelReport
       ''' <summary>
       ''' Raised once per formatted detail section, so this grows with each one.
       ''' </summary>
       Private m_intLineCount As Integer = 0

       Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
           m_intLineCount += 1

       End Sub
   End Class
