''' <summary>
''' Version dialog; its class adds no code to the form.
''' </summary>
Public Class VerForm

End Class
