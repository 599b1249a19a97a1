'
' The program's own IP-address control: four octet fields A to D (ibxIP1 and ibxIP2 of
' frmControlSTV). Each field keeps its value within its minimum and maximum (a NumericUpDown
' clamps the value when either bound moves) and raises its rangeXChanged event on each change.
'
Namespace Global.ipTextbox

    Public Class ipTextBox
        Inherits UserControl

        Private ReadOnly Octeto(3) As Campo

        Public Sub New()
            For i As Integer = 3 To 0 Step -1
                Octeto(i) = New Campo With {.Maximum = 255, .Width = 42, .Dock = DockStyle.Left}
                AddHandler Octeto(i).ValueChanged, AddressOf Octeto_ValueChanged
                AddHandler Octeto(i).KeyUp, AddressOf Octeto_KeyUp
                Controls.Add(Octeto(i))
            Next
        End Sub

        ''' <summary>The address as "a.b.c.d", read from and written to the four fields.</summary>
        Public Property IPaddress() As String
            Get
                Return String.Join(".", Enumerable.Range(0, 4).Select(Function(i) Valor(i).ToString()))
            End Get
            Set(ByVal value As String)
                Dim partes() As String = value.Split("."c)
                For i As Integer = 0 To Math.Min(3, partes.Length - 1)
                    Octeto(i).Value = Math.Min(Math.Max(CInt(partes(i)), Octeto(i).Minimum), Octeto(i).Maximum)
                Next
            End Set
        End Property

        ''' <summary>
        ''' The field's value, taking first what has been typed into it: Mono's NumericUpDown keeps
        ''' typed text out of Value until the field validates.
        ''' </summary>
        Private Function Valor(ByVal i As Integer) As Integer
            Octeto(i).Confirma()
            Return Octeto(i).Value
        End Function

        Private Class Campo
            Inherits NumericUpDown

            Public Sub New()
                Dim caja As TextBox = Controls.OfType(Of TextBox)().First()
                caja.WindowTarget = New CajaSegura(caja)
            End Sub

            Public Sub Confirma()
                If UserEdit Then ValidateEditText()
            End Sub

            ''' <summary>
            ''' Mono leaves ChangingText set when the new text equals the shown one (no TextChanged
            ''' clears it), and the user's next edit would then not count as UserEdit.
            ''' </summary>
            Protected Overrides Sub UpdateEditText()
                MyBase.UpdateEditText()
                ChangingText = False
            End Sub
        End Class

        ''' <summary>
        ''' Hands a field's text box its messages. Clicked at the right edge of a one-character text,
        ''' Mono's text box puts the caret one past the end: a double click there throws at once, and
        ''' the next key typed or selected throws after it, which would end the program. The throw is
        ''' dropped and the caret goes back to the end of the text.
        ''' </summary>
        Private Class CajaSegura
            Implements IWindowTarget

            Private ReadOnly caja As TextBox
            Private ReadOnly destino As IWindowTarget

            Public Sub New(ByVal caja As TextBox)
                Me.caja = caja
                destino = caja.WindowTarget
            End Sub

            Public Sub OnHandleChange(ByVal newHandle As IntPtr) Implements IWindowTarget.OnHandleChange
                destino.OnHandleChange(newHandle)
            End Sub

            Public Sub OnMessage(ByRef m As Message) Implements IWindowTarget.OnMessage
                Try
                    destino.OnMessage(m)
                Catch ex As IndexOutOfRangeException
                End Try
                If caja.SelectionStart + caja.SelectionLength > caja.TextLength Then caja.Select(caja.TextLength, 0)
            End Sub
        End Class

        Private Sub Octeto_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
            Select Case Array.IndexOf(Octeto, sender)
                Case 0 : RaiseEvent rangeAChanged()
                Case 1 : RaiseEvent rangeBChanged()
                Case 2 : RaiseEvent rangeCChanged()
                Case 3 : RaiseEvent rangeDChanged()
            End Select
        End Sub

        Private Sub Octeto_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
            OnKeyUp(e)
        End Sub

        Public Event rangeAChanged()

        Public Property rangeAEnabled() As Boolean
            Get
                Return Octeto(0).Enabled
            End Get
            Set(ByVal value As Boolean)
                Octeto(0).Enabled = value
            End Set
        End Property

        Public Property rangeAMininum() As Integer
            Get
                Return Octeto(0).Minimum
            End Get
            Set(ByVal value As Integer)
                Octeto(0).Minimum = value
            End Set
        End Property

        Public Property rangeAMaximun() As Integer
            Get
                Return Octeto(0).Maximum
            End Get
            Set(ByVal value As Integer)
                Octeto(0).Maximum = value
            End Set
        End Property

        Public Property RangeAValue() As Integer
            Get
                Return Valor(0)
            End Get
            Set(ByVal value As Integer)
                Octeto(0).Value = Math.Min(Math.Max(value, Octeto(0).Minimum), Octeto(0).Maximum)
            End Set
        End Property

        Public Event rangeBChanged()

        Public Property rangeBEnabled() As Boolean
            Get
                Return Octeto(1).Enabled
            End Get
            Set(ByVal value As Boolean)
                Octeto(1).Enabled = value
            End Set
        End Property

        Public Property rangeBMininum() As Integer
            Get
                Return Octeto(1).Minimum
            End Get
            Set(ByVal value As Integer)
                Octeto(1).Minimum = value
            End Set
        End Property

        Public Property rangeBMaximun() As Integer
            Get
                Return Octeto(1).Maximum
            End Get
            Set(ByVal value As Integer)
                Octeto(1).Maximum = value
            End Set
        End Property

        Public Property RangeBValue() As Integer
            Get
                Return Valor(1)
            End Get
            Set(ByVal value As Integer)
                Octeto(1).Value = Math.Min(Math.Max(value, Octeto(1).Minimum), Octeto(1).Maximum)
            End Set
        End Property

        Public Event rangeCChanged()

        Public Property rangeCEnabled() As Boolean
            Get
                Return Octeto(2).Enabled
            End Get
            Set(ByVal value As Boolean)
                Octeto(2).Enabled = value
            End Set
        End Property

        Public Property rangeCMininum() As Integer
            Get
                Return Octeto(2).Minimum
            End Get
            Set(ByVal value As Integer)
                Octeto(2).Minimum = value
            End Set
        End Property

        Public Property rangeCMaximun() As Integer
            Get
                Return Octeto(2).Maximum
            End Get
            Set(ByVal value As Integer)
                Octeto(2).Maximum = value
            End Set
        End Property

        Public Property RangeCValue() As Integer
            Get
                Return Valor(2)
            End Get
            Set(ByVal value As Integer)
                Octeto(2).Value = Math.Min(Math.Max(value, Octeto(2).Minimum), Octeto(2).Maximum)
            End Set
        End Property

        Public Event rangeDChanged()

        Public Property rangeDEnabled() As Boolean
            Get
                Return Octeto(3).Enabled
            End Get
            Set(ByVal value As Boolean)
                Octeto(3).Enabled = value
            End Set
        End Property

        Public Property rangeDMininum() As Integer
            Get
                Return Octeto(3).Minimum
            End Get
            Set(ByVal value As Integer)
                Octeto(3).Minimum = value
            End Set
        End Property

        Public Property rangeDMaximun() As Integer
            Get
                Return Octeto(3).Maximum
            End Get
            Set(ByVal value As Integer)
                Octeto(3).Maximum = value
            End Set
        End Property

        Public Property RangeDValue() As Integer
            Get
                Return Valor(3)
            End Get
            Set(ByVal value As Integer)
                Octeto(3).Value = Math.Min(Math.Max(value, Octeto(3).Minimum), Octeto(3).Maximum)
            End Set
        End Property

    End Class

End Namespace
