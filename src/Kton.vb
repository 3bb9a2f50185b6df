' Keeps a counter hidden in one pixel of an image: the red, green and blue values are read as
' three two-digit decimal parts, raised by one and saved to a new file whose creation and write
' times are set to a given date. The module field keeps the highest counter seen between calls, so
' a lower value read later is replaced by it. Missing files, out-of-range pixels and any exception
' end the process after a message.
Imports System.IO
Imports ObviLin.Манифест
Imports System.Management


Module Ктон

    ''' <summary>
    ''' Zero until the first call, which sets it to at least 1; after that it holds the largest
    ''' counter read in this process.
    ''' </summary>
    Public MM00 As Int32 = 0


    Public Sub Солотон(ByVal Fpyt As String, ByVal NewPyt As String, ByVal XX As Byte, ByVal YY As Byte, _
                       ByVal PixTR As Byte, ByVal Datta As String, ByVal ext As String)
        Try
            If Not File.Exists(Fpyt) Then
                ТСтмр.Пикетон.Stop()
                TeaChana(Application.ProductName & _
                                    ". && echo " & _
                                    "Один или несколько файлов, необходимых для работы программы, не найдены. " & _
                                    "&& echo Без них программа работать не может. " & _
                                    "&& echo Для решения проблемы обратитесь к разработчику: " & _
                                    "&& echo support@vendor.example    или    8-900-000-00-00   . " & _
                                    "&& echo Иван Петров")
                End
            End If

            Dim B As Byte, Img As Bitmap, G As Byte, R As Byte, MMi As Int32
            Dim OtkF As IO.Stream = New FileStream(Fpyt, FileMode.Open, FileAccess.ReadWrite)

            Img = Bitmap.FromStream(OtkF)   'Создаём из файла объект Bitmap
            Dim Pix As Color = Img.GetPixel(XX, YY)
            R = Pix.R       'определяем цвет точки XX,YY
            G = Pix.G       'определяем цвет точки XX,YY
            B = Pix.B
            Dim A As Byte = Pix.A
            ' A bmp pixel above 102 in any channel counts as unset, so the counter restarts at 2
            ' with full alpha.
            If ext = "bmp" And (R > 102 Or G > 102 Or B > 102) Then
                R = 0
                G = 0
                B = &H2
                A = 255
            End If
            ' Each channel must stay a two-digit decimal part and alpha must equal PixTR,
            ' otherwise the process ends.
            If R > 100 Or G > 100 Or B > 100 Or A <> PixTR Then
                TeaChana(Application.ProductName & _
                                    ". && echo " & _
                                    "Один или несколько файлов, необходимых для работы программы, " & _
                                    "&& echo были изменены вне программы. Новые данные не отвечают требованиям программы. " & _
                                    "&& echo Для решения проблемы обратитесь к разработчику: " & _
                                    "&& echo support@vendor.example    или    8-900-000-00-00   . " & _
                                    "&& echo Иван Петров")

                ТСтмр.Пикетон.Stop()
                End
            End If
            ' Example: R=1, G=23, B=45 gives 12345.
            MMi = R * 10000 + G * 100 + B

            ' On the first call MM00 is 0, so the pixel's own values are used unchanged.
            If MMi > MM00 And MM00 > 0 Then
                MM00 = MMi
            Else
                If (MM00 > 0) Then
                    MMi = MM00
                    ' Splits the stored value back into channels, e.g. 12345 becomes "012345",
                    ' giving R=1, G=23, B=45.
                    Dim M0 = Format(MMi, "000000")
                    R = GetChar(M0, 1) & GetChar(M0, 2)
                    G = GetChar(M0, 3) & GetChar(M0, 4)
                    B = GetChar(M0, 5) & GetChar(M0, 6)
                End If
            End If

            If MM00 = 0 Then MM00 = 1
            ' Adds one with decimal carry, e.g. G=5, B=99 becomes G=6, B=0.
            B = B + 1
            If B > 99 Then
                B = 0
                G = G + 1
            End If
            If G > 99 Then
                G = 0
                R = R + 1
            End If
            If R > 99 Then
            End If

            Img.SetPixel(XX, YY, Color.FromArgb(PixTR, R, G, B))
            ' The source stream is released before the output file is created.
            OtkF.Close()
            OtkF.Dispose()
            ' GDI+ takes a path as it is written: the file is opened through the mapped file IO.
            Dim Выход As New FileStream(NewPyt, FileMode.Create)
            ' Any other ext leaves the created file empty.
            If ext = "png" Then Img.Save(Выход, Imaging.ImageFormat.Png)
            If ext = "bmp" Then Img.Save(Выход, Imaging.ImageFormat.Bmp)
            Выход.Close()
            ' Datta is parsed by the current culture's date rules; a bad string throws and ends
            ' the process.
            File.SetCreationTime(NewPyt, CDate(Datta))
            File.SetLastWriteTime(NewPyt, CDate(Datta))
            Img.Dispose()
        Catch ex As Exception
            TeaChana(Application.ProductName & _
                                ". && echo " & _
                                "Нeвepный фoрмaт, пapамeтр или дpугaя oшибкa. " & _
                                "&& echo Oбрaтитecь к paзрaбoтчику: " & _
                                "&& echo support@vendor.example    или    8-900-000-00-00. " & _
                                "&& echo Иван Петров")
            End
        End Try
    End Sub


    ''' <summary>
    ''' Reads each timestamp and writes it back through its string form, so fractions of a second
    ''' are not kept.
    ''' </summary>
    Private Sub ПереписАттр(ByVal Fpyt As String)
        Dim Datta As String = File.GetCreationTime(Fpyt)
        File.SetCreationTime(Fpyt, CDate(Datta))  'Задаём время создания файла
        Datta = File.GetLastWriteTime(Fpyt)
        File.SetLastWriteTime(Fpyt, CDate(Datta))  'Задаём время изменения файла
    End Sub

End Module
