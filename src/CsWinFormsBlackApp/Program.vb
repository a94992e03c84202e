' Starts the desktop app: it applies the saved DevExpress skin, allows only one running instance
' through a named mutex, and picks the database file before showing the main form. The file comes
' from the ClickOnce activation data or the command line, then from the saved setting, then from
' the default copy in My Documents. If none of these exists, the bundled default database is
' copied there. The path goes into shared CommonClass fields, and the app opens only after
' CommonClass.Login succeeds.
Imports System.Threading
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Reflection
Imports System.Security.Cryptography

Namespace CsWinFormsBlackApp

    ''' <summary>
    ''' Program 
    ''' </summary>
    Friend NotInheritable Class Program

        ''' <summary>
        ''' Program 
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Windows Forms needs the single-threaded apartment on the thread that runs the message
        ''' loop started below.
        ''' </summary>
        <STAThread()>
        Public Shared Sub Main()
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)

            ' The bonus and Office skin assemblies are registered before SetSkinStyle, so a saved
            ' skin name from either of them can be applied.
            DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
            DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly)

            DevExpress.Skins.SkinManager.EnableFormSkins()

            CommonClass.SkinName = My.Settings.SkinName
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(CommonClass.SkinName)
            '多重起動防止
            Const str As String = "IxvaTix"
            Dim mt As New Mutex(False, str)

            ' A timeout of zero returns at once. False means another process already holds a mutex
            ' with this name, so this instance only shows the message and ends.
            If Not mt.WaitOne(0, False) Then
                MessageBox.Show("多重起動はできません。")
            Else
                'データベースファイルパス設定
                Dim filePath As String = String.Empty
                Dim args() As String

                ' For a network-deployed app, ActivationData holds the file it was opened with as
                ' its first element. There is no program path in front of it.
                If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                    args = System.AppDomain.CurrentDomain.SetupInformation.ActivationArguments.ActivationData
                    If Not IsNothing(args) Then
                        If args.Length > 0 Then
                            If IO.File.Exists(args(0)) Then
                                filePath = args(0)
                            End If
                        End If
                    End If
                Else
                    args = Environment.GetCommandLineArgs()
                    ' GetCommandLineArgs puts the program path at index 0, so a data file argument
                    ' is at index 1. ClickOnce activation data above starts directly with the
                    ' file. As there, a file that doesn't exist is passed over.
                    If args.Length > 1 Then
                        If IO.File.Exists(args(1)) Then
                            filePath = args(1)
                        End If
                    End If
                End If
                ' Fallback order: the saved DataFile setting, then
                ' MyDocuments\DataBaseDefaultPath\UserDataBaseFileName, then a fresh copy. An
                ' empty setting falls through without the warning.
                If filePath = String.Empty Then
                    filePath = My.Settings.DataFile
                    If filePath = String.Empty Then
                    ElseIf Not File.Exists(filePath) Then
                        filePath = String.Empty
                        MessageBox.Show(CommonMassage.NotExistsFile, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                    If filePath = String.Empty Then
                        filePath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & CommonClass.DataBaseDefaultPath & "\" & CommonClass.UserDataBaseFileName
                        If File.Exists(filePath) Then
                        Else
                            filePath = String.Empty
                        End If
                    End If
                    If filePath = String.Empty Then
                        ' Reached only when the My Documents file is missing. The template
                        ' database next to the executable is copied there without overwriting, and
                        ' the copy becomes the working file.
                        Dim sorceFilePath As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\" & CommonClass.DataBaseDefaultFileName
                        Dim destinateFielPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & CommonClass.DataBaseDefaultPath & "\" & CommonClass.UserDataBaseFileName
                        My.Computer.FileSystem.CopyFile(sorceFilePath, destinateFielPath, False)
                        filePath = destinateFielPath
                    End If
                End If
                ' These shared fields tell Login and the rest of the app which database to open.
                CommonClass.DatabaseFile = filePath
                CommonClass.DatabaseFileName = Path.GetFileName(filePath)
                Dim com As CommonClass
                com = New CommonClass
                ' A failed login returns before the path is saved. A file that could not be opened
                ' is therefore not remembered as DataFile.
                If com.Login() Then
                Else
                    Exit Sub
                End If

                My.Settings.DataFile = CommonClass.DatabaseFile
                My.Settings.Save()

                ' The saved option and hotkey settings are loaded into shared fields before
                ' MainForm is created, so the form sees them from the start.
                CommonClass.PasswordMask = My.Settings.PasswordMask
                CommonClass.Resident = My.Settings.Resident
                CommonClass.ShortcutAlt = My.Settings.ShortcutAlt
                CommonClass.ShortcutShift = My.Settings.ShortcutShift
                CommonClass.ShortcutCtrl = My.Settings.ShortcutCtrl
                CommonClass.ShortcutKey = CType(My.Settings.ShortcutKey, Keys)

                ' Run blocks until the main form closes. The mutex stays held for that whole time.
                Application.Run(New MainForm)


                My.Forms.MainForm.Dispose()
                mt.ReleaseMutex()
            End If
        End Sub
    End Class
End Namespace
