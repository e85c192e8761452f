' Lets the user pick a folder, computes an MD5 hash of every file under it on a background thread,
' and lists the files whose hash appears among the lines of Base, which the form fills from
' My.Resources.mlv on load. GetAllFiles builds the whole file list before any hashing begins. The
' worker touches controls only through Invoke, and the search button stays disabled until the
' worker re-enables it. The found paths can then be saved to a text file.
Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class Scaner
    'Кнопка поиска
    Private Sub ButtonSearch_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSearch.Click
        Dim thdScaner As System.Threading.Thread
        ListBoxSearch.Items.Clear()                                                                             'Очищаем предыдущие результаты поиска
        ' The thread is created before the dialog; on cancel it is simply never started.
        thdScaner = New System.Threading.Thread(AddressOf Search_start)                                         'Создаем новый поток
        thdScaner.IsBackground = True                                                                           'Закрытие окна завершает и поиск
        With FolderBrowserDialog                                                                                'Выводим FolderBrowserDialog
            .Description = "Пожалуйста, выберите папку или диск..."
            .ShowNewFolderButton = False
            .SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
            If .ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub                                     'Выходим, если FolderBrowserDialog - отмена
            LabelSearch.Text = "Идет поиск зловредов..."
            ButtonSearch.Enabled = False                                                                        'Новый поиск - только после конца этого
            ' The chosen path reaches Search_start as its argument.
            thdScaner.Start(FolderBrowserDialog.SelectedPath)
        End With

    End Sub

    'Процесс поиска
    Private Sub Search_start(ByVal SelectedPath As String)
        '=================================НАСТРОЙКА ПОЛЬЗОВАТЕЛЯ! ВВЕДИТЕ НЕОБХОДИМЫЕ РАСШИРЕНИЯ СЮДА!=========================
        Dim extensions() As String = {"*.*"}
        'Расширения вводятся таким образом
        '=================================================КОНЕЦ НАСТРОЕК=========================================
        ' Controls are read and changed on the window's own thread only, through Invoke.
        Dim Malwares() As String = Me.Invoke(New Func(Of String())(Function() Base.Lines))
        ' One hasher serves every file; ComputeHash reads the stream to its end and returns 16
        ' bytes.
        Dim md5Hash As MD5 = MD5.Create()
        Dim strb As New StringBuilder
        For Each ext As String In extensions
            For Each file As String In GetAllFiles(SelectedPath, ext)
                strb.Clear()
                Try
                    Using fs As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                        ' Each byte becomes two upper-case hex digits, e.g. 10 gives "0A", so strb
                        ' holds 32 characters.
                        Array.ForEach(Of Byte)(md5Hash.ComputeHash(fs), Sub(b As Byte) strb.Append(b.ToString("X2")))
                    End Using
                Catch ex As UnauthorizedAccessException
                    Continue For                                                                                'Пропускаем файл без прав на чтение
                Catch ex As IOException
                    md5Hash.Initialize()                                                                        'Сбрасываем хеш, начатый до ошибки чтения
                    Continue For                                                                                'Пропускаем занятый или нечитаемый файл
                End Try
                ' The ordinal, case-insensitive match also accepts lower-case hashes in Base; each
                ' file is checked against every line in turn.
                If Malwares.Contains(strb.ToString, StringComparer.OrdinalIgnoreCase) Then
                    ' Invoke waits until the path is in the list before the next file is hashed.
                    Me.Invoke(New MethodInvoker(Sub() ListBoxSearch.Items.Add(file)))
                End If
            Next
        Next
        ' Runs after all files and undoes the label and button changes made before the thread
        ' started.
        Me.Invoke(New MethodInvoker(Sub()
                                        LabelSearch.Text = "Процесс завершен!"
                                        ButtonSearch.Enabled = True
                                    End Sub))
    End Sub

    'Все файлы папки и ее подпапок; папки без прав на чтение пропускаются
    Private Function GetAllFiles(ByVal Folder As String, ByVal ext As String) As List(Of String)
        Dim Files As New List(Of String)
        Try
            ' If GetFiles is denied, nothing from this folder is added; if only GetDirectories is
            ' denied, this folder's files stay but its subfolders are skipped.
            Files.AddRange(Directory.GetFiles(Folder, ext))
            For Each SubFolder As String In Directory.GetDirectories(Folder)
                ' Each recursive call catches its own denial, so one locked subfolder does not
                ' stop its siblings.
                Files.AddRange(GetAllFiles(SubFolder, ext))
            Next
        Catch ex As UnauthorizedAccessException
        End Try
        Return Files
    End Function

    'Кнопка сохранения отчета
    Private Sub ButtonLog_Click(sender As System.Object, e As System.EventArgs) Handles ButtonLog.Click
        ' This local dialog hides the form's FolderBrowserDialog, so saving leaves the search
        ' dialog's setting untouched.
        Dim FolderBrowserDialog As New System.Windows.Forms.FolderBrowserDialog
        With FolderBrowserDialog
            .Description = "Пожалуйста, выберите папку или диск..."
            .ShowNewFolderButton = False
            .SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    ' The upper bound is Count - 1, so an empty list gives a zero-length array and
                    ' an empty log file.
                    Dim Malware(ListBoxSearch.Items.Count - 1) As String
                    ListBoxSearch.Items.CopyTo(Malware, 0)
                    ' WriteAllLines creates the file or overwrites one from an earlier save in the
                    ' same folder.
                    IO.File.WriteAllLines(.SelectedPath & "/MalwareFilesLog.txt", Malware)
                Catch ex As Exception
                    MessageBox.Show("Ошибка сохранения файла. Оригинальная ошибка: " & ex.Message)
                End Try
            End If
        End With

    End Sub

    'Загрузка базы
    Private Sub Scaner_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Search_start reads Base.Lines at the start of each search, so whatever Base holds then
        ' is the hash list.
        Base.Text = My.Resources.mlv
    End Sub

    'Ссылка на страницу доната
    Private Sub LinkDonate_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkDonate.LinkClicked
        Dim SIPs As New System.Diagnostics.ProcessStartInfo("https://money.yandex.ru/embed/donate.xml?account=YOUR_ACCOUNT_ID&quickpay=donate&payment-type-choice=on&default-sum=100&targets=%D0%9F%D0%BE%D0%B4%D0%B4%D0%B5%D1%80%D0%B6%D0%BA%D0%B0+%D0%BF%D1%80%D0%BE%D0%B5%D0%BA%D1%82%D0%B0&target-visibility=on&project-name=BacillusFileSearcher&project-site=http%3A%2F%2Fproject.example&button-text=01&successURL=http%3A%2F%2Fproject.example")
        ' Shell execution opens the address with the system's default handler.
        SIPs.UseShellExecute = True
        System.Diagnostics.Process.Start(SIPs)
    End Sub

End Class
