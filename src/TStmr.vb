' Three timer handlers drive a clock display and periodic run checks. The first writes the current
' hour and minute, zero-padded, to labels on the Инспектис form. The other two act only when the
' Вник fields ЧДть and VNKомli are not both at their placeholder values, and each alternates its
' own interval after it fires. Пикетон calls Ктон.Солотон on several image files and ends the
' process once Ктон.MM00 reaches 8928. On every 24th tick it also calls ПровПоДате and ends the
' process when that returns False.
Imports System.IO
Public Class ТСтмр


    Private Sub МтлКлк_Тмр_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles МтлКлк_Тмр.Tick

        Инспектис.МТЛклк_Л.Text = Format(Now.Hour, "00") + ":" + Format(Now.Minute, "00")
        Инспектис.И4_Л.Text = Format(Now.Hour, "00")
        Инспектис.ИМ_Л.Text = Format(Now.Minute, "00")
    End Sub
    ''' <summary>
    ''' Counts Пикетон ticks and is reset at 24, so the Byte never nears its 255 limit, where VB's
    ''' checked arithmetic would throw.
    ''' </summary>
    Dim ИнтПров As Byte = 0
    Private Sub Смерш_тмр_тик(sender As System.Object, e As System.EventArgs) Handles Смерш_тмр.Tick

        If Вник.ЧДть <> "Пуст" Or Вник.VNKомli <> "Пpзргcтp" Then
            ПровПоДате()
        End If

        ' Alternates the interval: any value up to 848000 becomes 968000, and 968000 then becomes
        ' 728000, so ticks come 968000 and 728000 ms apart in turn.
        If Смерш_тмр.Interval <= 848000 Then
            Смерш_тмр.Interval = 968000
        Else
            Смерш_тмр.Interval = 728000
        End If


    End Sub
   

    Public Sub Пикетон_тик(sender As System.Object, e As System.EventArgs) Handles Пикетон.Tick

        
        Вник.ТестСНд()
        If Вник.ЧДть = "Пуст" And Вник.VNKомli = "Пpзргcтp" Then
            'если не заполнены обязательные поля вкладки настройки
        Else

            Ктон.Солотон(Application.StartupPath + "\Images\Night.png", Application.StartupPath + "\Images\Night.png", 6, 6, 254, "28.03.2015, 16:58", "png")
            Ктон.Солотон(Application.StartupPath + "\Images\Flm.png", Application.StartupPath + "\Images\Flm.png", 15, 9, 2, "02.04.2015, 18:36", "png")
            Ктон.Солотон(Application.StartupPath + "\Images\SndOff.png", Application.StartupPath + "\Images\SndOff.png", 2, 11, 2, "26.04.2015, 14:20", "png")
            Ктон.Солотон(Application.StartupPath + "\Images\GCP.png", Application.StartupPath + "\Images\GCP.png", 1, 2, 2, "24.03.2015, 22:16", "png")
            Ктон.Солотон(Application.StartupPath + "\Images\GCP.png", Application.StartupPath + "\Images\Icon.png", 1, 2, 2, "24.03.2015, 20:22", "png")

            'закрасим кнопки на пульте BeholdTV
            Dim путьБТВ = Настр.Behold_Aini_TB.Text
            путьБТВ = Split(путьБТВ, "\BeholdTV\")(0)
            путьБТВ = путьБТВ + "\BeholdTV\IrRC\Images\Beholder (28 buttons).bmp"

            ' The image is handled only if the built path exists on disk.
            If IO.File.Exists(путьБТВ) Then
                Ктон.Солотон(путьБТВ, путьБТВ, 5, 199, 255, "31.07.2006, 12:36", "bmp")
            End If

            'проверка режима демонстрации
            If Ктон.MM00 >= 8928 Then
                TeaChana(Application.ProductName + ". && echo Время демонстрационного периода истекло. && echo Для получения полной версии программы oбpaщатьcя: && echo info@vendor.example    или    8-900-000-00-00     . && echo Иван Петров")
                Пикетон.Stop()
                End
            End If

            ' Alternates between 800000 and 400000 ms in the same way as the other check timer.
            If Пикетон.Interval <= 600000 Then
                Пикетон.Interval = 800000
            Else
                Пикетон.Interval = 400000
            End If
        End If


        ИнтПров += 1
        If ИнтПров >= 24 Then
            ИнтПров = 0
            If Вник.ЧДть = "Пуст" And Вник.VNKомli = "Пpзргcтp" Then
                Exit Sub 'если не заполнены обязательные поля вкладки настройки
            End If
            ' A False result hides Фест, shows a console message, logs the close time as HH:mm:ss,
            ' overwrites three Вник fields and ends the process.
            If ПровПоДате() = False Then
                Фест.Hide()

                'если срок окончания действия программы превышен, закрываем программу
                Shell("cmd.exe /k echo Вы бoльше нe имeeте прaва рaбoтать c прoгрaммой  " + Application.ProductName + ". && echo Время дeмoнcтpaционнoгo периода иcтeклo.             && echo .                                                    && echo Для пoлучeния пoлнoй вepсии обращаться:              && echo .                                                    && echo 8-900-000-00-00    или    info@vendor.example        && echo .                                                    && echo .                            Иван Петров             && echo .                                                   ", AppWinStyle.NormalFocus)
                ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") + ":" + Format(Now.Minute, "00") + ":" + Format(Now.Second, "00") + "            Пpoгрaммa ЗAКPЫTА пo причинe окончания пробного периода")
                Вник.ЧДть = "Ин-на"
                Вник.VNKомli = "НИ3я"
                Вник.Плзтл = "HEИЗBEСTHО"

                End
            End If
        End If

    End Sub

End Class
