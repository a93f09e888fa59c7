' Sorts ListView rows by the text of one subitem column, using culture-sensitive String.Compare;
' an order flag of True gives ascending order, and False swaps the arguments for descending order.
#Region " Imports "

Imports System
Imports System.Collections
Imports System.Windows.Forms
#End Region

Public Class ListViewItemComparer
    Implements IComparer

#Region "Class Member Declarations"
    Private col As Integer
    Private sortOrder As Boolean
#End Region

#Region " Methods "

    Public Sub New(ByVal column As Integer, ByVal order As Boolean)
        col = column
        sortOrder = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

        Try

            If x Is Nothing Then

                ' In an Integer function, Return Nothing yields 0, so a missing item, like the
                ' exceptions caught below that fall through to the end, makes the pair compare as
                ' equal.
                Return Nothing

            End If

            If y Is Nothing Then

                Return Nothing

            End If

            If sortOrder = True Then

                Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)

            Else

                Return [String].Compare(DirectCast(y, ListViewItem).SubItems(col).Text, DirectCast(x, ListViewItem).SubItems(col).Text)

            End If

        Catch rngx As ArgumentOutOfRangeException

            'predominately hit when initializing button

        Catch arx As ArgumentException

            'predominately hit when initializing button

        End Try

        Return Nothing

    End Function

#End Region


End Class
