Public Class Program
    <STAThread>
    Public Shared Sub Main()
        ' Intenta actualizar la aplicación si hay una nueva versión
        Dim actualizado As Boolean = Actualizador.ActualizarSiEsNecesario()

        ' When an update was installed, this instance ends without loading any data.
        If actualizado Then
            ' Si se instaló una actualización, el programa ha lanzado el instalador.
            ' Informarle al usuario y terminar esta instancia.
            Console.WriteLine("Actualización instalada. Reiniciando la aplicación...")
            Exit Sub
        End If

        Console.WriteLine("La aplicación está en la última versión o no se pudo comprobar la actualización.")

        ' --- Lógica principal de la aplicación ---
        Dim form1 As New Form1()

        ' The same two calls come before and after CargarDatos, so the run is bracketed by the
        ' same browser cleanup.
        form1.FinProcesosChrome()
        form1.FinProcesosFirefox()
        form1.CargarDatos()
        form1.FinProcesosChrome()
        form1.FinProcesosFirefox()

        Console.WriteLine("Proceso de la aplicación completado.")
        Console.WriteLine("Presione cualquier tecla para cerrar esta ventana. . .")
        ' Keeps the console window open until a key is pressed.
        Console.ReadKey()
    End Sub
End Class
