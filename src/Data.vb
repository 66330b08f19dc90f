''' <summary>
''' Keeps every application setting in shared fields, saves them to system.xml in the executable's
''' folder and loads them back at startup. InitialiseSystem finds the folder, seeds first-run
''' defaults when the file is absent, then calls GetXML, which has WriteXML create the file if
''' needed, reads each element's attributes by position, and rewrites and rereads the file when its
''' stored version is older. ColourMe then paints the main form. The nested classes are property
''' facades over the same fields, so changes reach the file only when WriteXML next runs.
''' CheckUpdate compares the version against one read from gvUpdateCheckPath.
''' </summary>
Public Class AppSettings

    ''' <summary>
    ''' Three parallel collection slots, each made of a data path, an image folder and a collection
    ''' name; the first-run defaults in InitialiseSystem fill slots 1 and 2 and leave slot 3 empty.
    ''' </summary>
    Private Shared vImagePath1 As String
    Private Shared vDataPath1 As String
    Private Shared vColName1 As String

    Private Shared vImagePath2 As String
    Private Shared vDataPath2 As String
    Private Shared vColName2 As String

    Private Shared vImagePath3 As String
    Private Shared vDataPath3 As String
    Private Shared vColName3 As String

    ''' <summary>
    ''' Application block: WriteXML writes these three first in the file, so GetXML reads the
    ''' version before it reaches any element that depends on it.
    ''' </summary>
    Private Shared vApplicationName As String = "GarviNor "
    Private Shared vBackupFolder As String
    ''' <summary>
    ''' Starts as the running build's number, but GetXML overwrites it with the number stored in the
    ''' file. The version gates in GetXML compare against that stored value, not against the build.
    ''' </summary>
    Private Shared vVersionNo As String = gvVersionNo
    Private Shared vConnectionType As String = "2003"

    ''' <summary>
    ''' Prompt toggles, all on by default. They are written to the messages element in this order
    ''' and read back by attribute index 0 to 5.
    ''' </summary>
    Private Shared vMsgBeforeUpd As Boolean = True
    Private Shared vMsgAfterUpd As Boolean = True
    Private Shared vMsgBeforeDel As Boolean = True
    Private Shared vMsgAfterDel As Boolean = True
    Private Shared vMsgSaveWarning As Boolean = True
    Private Shared vMsgRecalibrate As Boolean = True

    ''' <summary>
    ''' Image sizes are held as String, while the Data properties expose them as Integer, so each
    ''' get and set goes through an implicit conversion. GetXML reads them only from files whose
    ''' stored version passes its gate; otherwise these defaults stay.
    ''' </summary>
    Private Shared vImgWidth1 As String = gvMaxImgWdt
    Private Shared vImgHeight1 As String = gvMaxImgHgt
    Private Shared vImgWidth2 As String = gvMaxImgWdt
    Private Shared vImgHeight2 As String = gvMaxImgHgt
    Private Shared vImgWidth3 As String = gvMaxImgWdt
    Private Shared vImgHeight3 As String = gvMaxImgHgt

    Private Shared vLeftMarg As Integer = 25
    Private Shared vBtnPrintD As Boolean = True

    ''' <summary>
    ''' These values, together with the backup folder, window state and tool tip fields, make up the
    ''' default element, written in a fixed order and read back by index 0 to 10. A new setting has
    ''' to be appended at the same position in both WriteXML and GetXML.
    ''' </summary>
    Private Shared vOpacityVal As Double = 95
    Private Shared vDecimalPlace As Integer = 2
    Private Shared vDataView As String = "Icon List"
    Private Shared vImageCol As Boolean = False
    Private Shared vLinkCol As Boolean = False
    Private Shared vImageNameCol As String = "Image Name"
    Private Shared vLinkNameCol As String = "Weblink"
    Private Shared vMoveBackup As Boolean = True

    Private Shared vWindowState As Integer = 0
    ''' <summary>
    ''' Colours are kept as packed ARGB integers so they can be written as plain numbers; ColourMe
    ''' turns them back into colours with Color.FromArgb.
    ''' </summary>
    Private Shared vBackColour As Integer = gvBackColour.ToArgb
    Private Shared vForeColour As Integer = gvForeColour.ToArgb
    Private Shared vToolTip As Boolean = True

    ''' <summary>
    ''' Relative name, combined with the folder from GetCurrentFolder, which ends in a separator.
    ''' </summary>
    Shared filename As String = "system.xml"

    ''' <summary>
    ''' DoEvents lets pending messages run so the wait cursor is actually displayed before the
    ''' caller starts blocking work.
    ''' </summary>
    Public Shared Sub MouseWait()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Undoes MouseWait, again pumping messages so the default cursor appears at once.
    ''' </summary>
    Public Shared Sub MouseGo()

        System.Windows.Forms.Cursor.Current = Cursors.Default
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Returns GetXML's result. On first run the defaults below are only stored in the shared
    ''' fields; GetXML then finds no file and has WriteXML save them. These assignments must
    ''' therefore stay before the GetXML call.
    ''' </summary>
    Public Shared Function InitialiseSystem() As Boolean

        Dim retval As Boolean = False

        ' The folder is cached in gvCurrentFolder, which WriteXML and GetXML's existence check use
        ' to build the file path.
        gvCurrentFolder = GetCurrentFolder()

        If Not System.IO.File.Exists(gvCurrentFolder & filename) Then
            'file doesnt exist so create it

            AppSettings.Environment.BackupFolder = gvCurrentFolder & "backup"
            'check if folder exists. Create if it doesnt
            If Not System.IO.Directory.Exists(AppSettings.Environment.BackupFolder) Then
                System.IO.Directory.CreateDirectory(AppSettings.Environment.BackupFolder)
            End If

            ' Two sample collections point at subfolders of the program folder with 80 by 80 image
            ' sizes. For example, a folder of C:\Apps\ gives C:\Apps\data\movies\movies.xls and
            ' C:\Apps\data\movies\ as the image folder.
            AppSettings.Data.DataPath1 = gvCurrentFolder & "data\movies\movies.xls"
            AppSettings.Data.ImageFolder1 = gvCurrentFolder & "data\movies\"
            AppSettings.Data.CollectionName1 = "movies"
            AppSettings.Data.ImageWidth1 = 80
            AppSettings.Data.ImageHeight1 = 80

            AppSettings.Data.DataPath2 = gvCurrentFolder & "data\geo\geo.xls"
            AppSettings.Data.ImageFolder2 = gvCurrentFolder & "data\geo\"
            AppSettings.Data.CollectionName2 = "national geographic"
            AppSettings.Data.ImageWidth2 = 80
            AppSettings.Data.ImageHeight2 = 80

            ' The third slot is set to empty strings so WriteXML has a value for each data
            ' attribute; its image size keeps the field default.
            AppSettings.Data.DataPath3 = ""
            AppSettings.Data.ImageFolder3 = ""
            AppSettings.Data.CollectionName3 = ""

        End If

        ' Loads the settings file, or first writes it. ColourMe runs afterwards so the form uses
        ' the colours just read.
        retval = AppSettings.GetXML(gvVersionNo)
        ColourMe()

        Return retval

    End Function

    ''' <summary>
    ''' Returns the executing assembly's folder with a trailing separator, which callers append a
    ''' file name to directly. On any exception it shows message 104 and returns "-1" in place of a
    ''' folder.
    ''' </summary>
    Public Shared Function GetCurrentFolder() As String

        Dim path As String

        Try

            ' CodeBase is a file URI, so its local path is taken first: "file:///C:/Apps/x.exe" gives
            ' the folder "C:\Apps", and the trailing separator is then added.
            path = System.IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase).LocalPath) 'gets the app folder
            GetCurrentFolder = path & System.IO.Path.DirectorySeparatorChar


        Catch myException As Exception

            Messages.Msg(104, myException.Message, "")
            GetCurrentFolder = "-1"

        End Try

    End Function

    ''' <summary>
    ''' Serialises every shared field into system.xml, overwriting any existing file, and passes
    ''' each value through Security.encrypt first. Elements go in the order application, messages,
    ''' default, data, print, skin. Attributes inside each element follow a fixed order that GetXML
    ''' depends on, because it reads them by index. Returns True on success; on an exception it
    ''' shows an error message and returns False.
    ''' </summary>
    Public Shared Function WriteXML() As Boolean
        Dim retVal As Boolean = False
        Dim writer As System.Xml.XmlTextWriter = Nothing
        Try
            Dim path As String = gvCurrentFolder

            writer = New System.Xml.XmlTextWriter(path & filename, Nothing)
            writer.Formatting = System.Xml.Formatting.Indented

            writer.WriteStartDocument()
            writer.WriteStartElement("settings")

            writer.WriteStartElement("application")

            ' The application element comes first so that a reader learns the stored version
            ' before it reaches the elements whose attribute counts depend on it.
            writer.WriteAttributeString("version_no", Security.encrypt(vVersionNo))
            writer.WriteAttributeString("application_name", Security.encrypt(vApplicationName))
            writer.WriteAttributeString("connection_type", Security.encrypt(vConnectionType))

            writer.WriteEndElement()

            writer.WriteStartElement("messages")
            writer.WriteAttributeString("update_before", Security.encrypt(vMsgBeforeUpd))
            writer.WriteAttributeString("update_after", Security.encrypt(vMsgAfterUpd))
            writer.WriteAttributeString("delete_before", Security.encrypt(vMsgBeforeDel))
            writer.WriteAttributeString("delete_after", Security.encrypt(vMsgAfterDel))
            writer.WriteAttributeString("save_warning", Security.encrypt(vMsgSaveWarning))
            writer.WriteAttributeString("recalibrate", Security.encrypt(vMsgRecalibrate))
            writer.WriteEndElement()

            writer.WriteStartElement("default")
            writer.WriteAttributeString("data_view", Security.encrypt(vDataView))
            writer.WriteAttributeString("decimal_places", Security.encrypt(vDecimalPlace))
            writer.WriteAttributeString("opacity", Security.encrypt(vOpacityVal))
            writer.WriteAttributeString("image_name_match", Security.encrypt(vImageNameCol))
            writer.WriteAttributeString("link_name_match", Security.encrypt(vLinkNameCol))
            writer.WriteAttributeString("image_column", Security.encrypt(vImageCol))
            writer.WriteAttributeString("link_column", Security.encrypt(vLinkCol))
            writer.WriteAttributeString("backup_folder", Security.encrypt(vBackupFolder))
            writer.WriteAttributeString("move_on_backup", Security.encrypt(vMoveBackup))
            writer.WriteAttributeString("window_state", Security.encrypt(vWindowState))
            writer.WriteAttributeString("tool_tip", Security.encrypt(vToolTip))
            writer.WriteEndElement()

            writer.WriteStartElement("data")
            writer.WriteAttributeString("data_path1", Security.encrypt(vDataPath1))
            writer.WriteAttributeString("image_folder1", Security.encrypt(vImagePath1))
            writer.WriteAttributeString("collection_Name1", Security.encrypt(vColName1))

            writer.WriteAttributeString("data_path2", Security.encrypt(vDataPath2))
            writer.WriteAttributeString("image_folder2", Security.encrypt(vImagePath2))
            writer.WriteAttributeString("collection_Name2", Security.encrypt(vColName2))

            writer.WriteAttributeString("data_path3", Security.encrypt(vDataPath3))
            writer.WriteAttributeString("image_folder3", Security.encrypt(vImagePath3))
            writer.WriteAttributeString("collection_Name3", Security.encrypt(vColName3))

            ' Image sizes follow the nine path and name attributes, matching GetXML's indices 9 to
            ' 14.
            writer.WriteAttributeString("image_width1", Security.encrypt(vImgWidth1))
            writer.WriteAttributeString("image_height1", Security.encrypt(vImgHeight1))
            writer.WriteAttributeString("image_width2", Security.encrypt(vImgWidth2))
            writer.WriteAttributeString("image_height2", Security.encrypt(vImgHeight2))
            writer.WriteAttributeString("image_width3", Security.encrypt(vImgWidth3))
            writer.WriteAttributeString("image_height3", Security.encrypt(vImgHeight3))
            writer.WriteEndElement()

            writer.WriteStartElement("print")
            writer.WriteAttributeString("left_margin", Security.encrypt(vLeftMarg))
            writer.WriteAttributeString("print_dialog", Security.encrypt(vBtnPrintD))
            writer.WriteEndElement()

            ' The skin element is left open here; WriteEndDocument closes it along with the root
            ' settings element.
            writer.WriteStartElement("skin")
            writer.WriteAttributeString("back_colour", Security.encrypt(vBackColour))
            writer.WriteAttributeString("fore_colour", Security.encrypt(vForeColour))

            writer.WriteEndDocument()

            retVal = True
        Catch myException As Exception

            Messages.Msg("An Error has occured while saving settings ", "E", myException.Message)
            retVal = False
        Finally
            ' Flush and Close run even after a failure. This releases the file so GetXML can open
            ' the same path straight afterwards.
            If writer IsNot Nothing Then
                writer.Flush()
                writer.Close()
            End If

        End Try

        Return retVal

    End Function

    ''' <summary>
    ''' Loads system.xml into the shared fields, first writing it from the current field values if
    ''' it is missing. Each element is matched by name, and its attributes are taken by position
    ''' through Security.decrypt, so their order must match WriteXML. Returns True when the read
    ''' finished, or False after showing an error message.
    ''' </summary>
    Public Shared Function GetXML(ByVal MyVer As String, Optional ByVal MyShow As Boolean = True) As Boolean

        Dim retval As Boolean = False
        Dim path As String = gvCurrentFolder

        If Not System.IO.File.Exists(path & filename) Then

            ' Covers first run: the file created here holds whatever the fields contain, including
            ' the defaults InitialiseSystem has just set.
            WriteXML()

        End If

        Dim reader As System.Xml.XmlTextReader = Nothing

        Try

            reader = New System.Xml.XmlTextReader(GetCurrentFolder() & filename)
            ' Whitespace nodes are skipped, so each Read lands on a node whose name can be tested.
            ' The setting elements carry only attributes, so WriteXML writes them self-closing and
            ' each name is met once.
            reader.WhitespaceHandling = Xml.WhitespaceHandling.None

            While reader.Read()


                If reader.Name = "application" Then

                    ' Reading the version first updates VersionNo, so every gate below compares
                    ' against the number stored in the file. A file stored as 10000109, for
                    ' instance, fails both the > 10000109 and > 10000112 tests, so window_state
                    ' and tool_tip keep their defaults.
                    vVersionNo = Security.decrypt(reader.GetAttribute(0))
                    vApplicationName = Security.decrypt(reader.GetAttribute(1))
                    ' The connection_type attribute is read only when the stored number is at
                    ' least 10001217; otherwise the field keeps "2003".
                    If AppSettings.ApplicationData.VersionNo >= 10001217 Then vConnectionType = Security.decrypt(reader.GetAttribute(2))

                ElseIf reader.Name = "default" Then

                    vDataView = Security.decrypt(reader.GetAttribute(0))
                    ' Decrypted text is assigned to Integer, Double and Boolean fields by implicit
                    ' conversion. A value that does not convert raises an exception, which ends
                    ' the read with the error message and a False result.
                    vDecimalPlace = Security.decrypt(reader.GetAttribute(1))
                    vOpacityVal = Security.decrypt(reader.GetAttribute(2))
                    vImageNameCol = Security.decrypt(reader.GetAttribute(3))
                    vLinkNameCol = Security.decrypt(reader.GetAttribute(4))
                    vImageCol = Security.decrypt(reader.GetAttribute(5))
                    vLinkCol = Security.decrypt(reader.GetAttribute(6))
                    vBackupFolder = Security.decrypt(reader.GetAttribute(7))
                    vMoveBackup = Security.decrypt(reader.GetAttribute(8))
                    If AppSettings.ApplicationData.VersionNo > 10000109 Then vWindowState = Security.decrypt(reader.GetAttribute(9))
                    If AppSettings.ApplicationData.VersionNo > 10000112 Then vToolTip = Security.decrypt(reader.GetAttribute(10))

                ElseIf reader.Name = "messages" Then

                    vMsgBeforeUpd = Security.decrypt(reader.GetAttribute(0))
                    vMsgAfterUpd = Security.decrypt(reader.GetAttribute(1))
                    vMsgBeforeDel = Security.decrypt(reader.GetAttribute(2))
                    vMsgAfterDel = Security.decrypt(reader.GetAttribute(3))
                    vMsgSaveWarning = Security.decrypt(reader.GetAttribute(4))
                    If AppSettings.ApplicationData.VersionNo > 10000115 Then vMsgRecalibrate = Security.decrypt(reader.GetAttribute(5))

                ElseIf reader.Name = "print" Then

                    vLeftMarg = Security.decrypt(reader.GetAttribute(0))
                    vBtnPrintD = Security.decrypt(reader.GetAttribute(1))

                ElseIf reader.Name = "data" Then

                    ' The nine path and name attributes occupy indices 0 to 8 for every version.
                    ' The image sizes follow at 9 to 14 and are read only past the version gate
                    ' below.
                    vDataPath1 = Security.decrypt(reader.GetAttribute(0))
                    vImagePath1 = Security.decrypt(reader.GetAttribute(1))
                    vColName1 = Security.decrypt(reader.GetAttribute(2))

                    vDataPath2 = Security.decrypt(reader.GetAttribute(3))
                    vImagePath2 = Security.decrypt(reader.GetAttribute(4))
                    vColName2 = Security.decrypt(reader.GetAttribute(5))

                    vDataPath3 = Security.decrypt(reader.GetAttribute(6))
                    vImagePath3 = Security.decrypt(reader.GetAttribute(7))
                    vColName3 = Security.decrypt(reader.GetAttribute(8))

                    If AppSettings.ApplicationData.VersionNo > 10000115 Then

                        vImgWidth1 = CInt(Security.decrypt(reader.GetAttribute(9)))
                        vImgHeight1 = CInt(Security.decrypt(reader.GetAttribute(10)))
                        vImgWidth2 = CInt(Security.decrypt(reader.GetAttribute(11)))
                        vImgHeight2 = CInt(Security.decrypt(reader.GetAttribute(12)))
                        vImgWidth3 = CInt(Security.decrypt(reader.GetAttribute(13)))
                        vImgHeight3 = CInt(Security.decrypt(reader.GetAttribute(14)))

                    End If

                ElseIf reader.Name = "skin" Then

                    ' For files stored at 10000111 or lower, the colours keep the defaults taken
                    ' from gvBackColour and gvForeColour.
                    If AppSettings.ApplicationData.VersionNo > 10000111 Then

                        vBackColour = Security.decrypt(reader.GetAttribute(0))
                        vForeColour = Security.decrypt(reader.GetAttribute(1))

                    End If

                End If

            End While

            ' A file saved by an older version lacks the attributes skipped above, so those fields
            ' still hold their defaults. The file is rewritten with the current number and those
            ' defaults, then read again; the second pass sees gvVersionNo and doesn't take this
            ' branch.
            If AppSettings.ApplicationData.VersionNo < gvVersionNo Then

                ' The reader still holds the file open, so it is closed before WriteXML opens the
                ' same path for writing.
                If (Not (reader Is Nothing)) And (Not (reader.ReadState = Xml.ReadState.Closed)) Then

                    reader.Close()

                End If

                vVersionNo = gvVersionNo

                If WriteXML() Then

                    ' The nested call's result is not checked; the update message depends only on
                    ' WriteXML having succeeded.
                    GetXML(gvVersionNo)
                    Messages.ShowUpdateMessage(gvVersionNo)

                End If

            End If

            retval = True

        Catch myException As Exception

            Messages.Msg("An error has occured while retrieving settings ", "E", myException.Message)
            retval = False

        Finally

            ' The check skips Close when the upgrade branch has already closed the reader.
            If (Not (reader Is Nothing)) And (Not (reader.ReadState = Xml.ReadState.Closed)) Then

                reader.Close()

            End If

        End Try

        Return retval

    End Function

    ''' <summary>
    ''' Reads the first attribute of the first application element found at gvUpdateCheckPath and
    ''' compares it with the stored VersionNo. A newer number prompts the user and, on confirmation,
    ''' opens the download page through Process.Start; otherwise an information message is shown. If
    ''' no application element is found, nothing is shown and True is returned. Any exception shows
    ''' a milder message and returns False.
    ''' </summary>
    Public Shared Function CheckUpdate() As Boolean

        Dim retval As Boolean = False

        Dim strPath As String = gvUpdateCheckPath
        Dim reader As System.Xml.XmlTextReader = Nothing
        Dim flag As Boolean = False
        Dim VersionNo As String = ""

        Try

            reader = New System.Xml.XmlTextReader(strPath)
            reader.WhitespaceHandling = Xml.WhitespaceHandling.None
            ' The flag ends the loop after the first application element, so any later element of
            ' that name is ignored.
            While reader.Read() And (Not flag)

                If reader.Name = "application" Then

                    VersionNo = Security.decrypt(reader.GetAttribute(0))

                    flag = True

                End If
            End While


            If flag Then

                If AppSettings.ApplicationData.VersionNo < VersionNo Then

                    ' The new number is shown through Functions.GetVersionString, and the Boolean
                    ' result of the "C" message decides whether the page is opened.
                    If Messages.Msg("A New update is available : " & Functions.GetVersionString(VersionNo) & vbCr & "Would you like to download this latest version?", "C", "") Then

                        Process.Start("http://www.vendor.example/downloads.html")

                    End If

                Else

                    Messages.Msg("Currently no update available.", "I", "")

                End If

            End If

            retval = True

        Catch myException As Exception

            Messages.Msg("Currently cannot verify for new update.", "I", "")
            retval = False

        Finally

            If (Not (reader Is Nothing)) And (Not (reader.ReadState = Xml.ReadState.Closed)) Then

                reader.Close()

            End If

        End Try

        Return retval

    End Function

    ''' <summary>
    ''' Converts the stored ARGB integers back to colours and applies them to frmMain. The back
    ''' colour goes to the form, panels, list, close buttons, skin picture boxes and two labels; the
    ''' fore colour goes to labels, list text and buttons. pnlItem is always white, whatever the
    ''' skin. It reads the Environment properties, so calling it after a colour change applies the
    ''' new colours without rereading the file.
    ''' </summary>
    Public Shared Sub ColourMe()

        Dim bc As Color
        Dim fc As Color

        bc = Color.FromArgb(AppSettings.Environment.BackColour)
        fc = Color.FromArgb(AppSettings.Environment.ForeColour)

        With frmMain

            .pnlLoadCol.BackColor = bc

            .BackColor = bc
            .pnlLeft.BackColor = bc
            .pnlRight.BackColor = bc
            .pnlSearch.BackColor = bc
            .pnlBottom.BackColor = bc
            .pnlItem.BackColor = Color.White
            .lbx.BackColor = bc
            .lbx.ForeColor = fc
            .pnlSearch.ForeColor = fc
            .Label1.ForeColor = fc
            .Label2.ForeColor = fc
            .Label3.ForeColor = fc
            .Label4.ForeColor = fc
            .Label5.ForeColor = fc
            .lblColName.ForeColor = fc
            .lblGroups.ForeColor = fc
            .lblSearchType.ForeColor = fc
            .lblStatistics.ForeColor = fc
            .lblGroups.ForeColor = fc
            .btnCancel.ForeColor = fc
            .btnGo.ForeColor = fc
            .btnLoadCancel.ForeColor = fc
            .btnLoadOk.ForeColor = fc
            .btnItemClose2.ForeColor = fc
            .btnItemClose.ForeColor = fc
            .btnItemClose2.BackColor = bc
            .btnItemClose.BackColor = bc

            .pbxSkin1.BackColor = bc
            .pbxskin2.BackColor = bc
            .pbxskin3.BackColor = bc

            .lblSetSize.BackColor = bc
            .lblSetSize.ForeColor = fc

            .lblLoadType.BackColor = bc
            .lblLoadType.ForeColor = fc

        End With

    End Sub

    ''' <summary>
    ''' Facade over the application-element fields. VersionNo holds the number read from the file,
    ''' which GetXML's gates and CheckUpdate compare against; a value set here is what WriteXML
    ''' stores next.
    ''' </summary>
    Public class ApplicationData

        Public Shared Property ApplicationName As String
            Get
                Return vApplicationName
            End Get
            Set(ByVal value As String)
                vApplicationName = value
            End Set
        End Property
        Public Shared Property ConnectionType As String
            Get
                Return vConnectionType
            End Get
            Set(value As String)
                vConnectionType = value
            End Set
        End Property
        Public Shared Property VersionNo As String
            Get
                Return vVersionNo
            End Get
            Set(ByVal value As String)
                vVersionNo = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Facade over the default and skin fields; changes live only in memory until WriteXML runs.
    ''' </summary>
    Public Class Environment

        Public Shared Property MoveSheetOnBackup As Boolean
            Get
                Return vMoveBackup
            End Get
            Set(ByVal value As Boolean)
                vMoveBackup = value
            End Set
        End Property

        Public Shared Property ToolTip As Boolean
            Get
                Return vToolTip
            End Get
            Set(ByVal value As Boolean)
                vToolTip = value
            End Set
        End Property

        Public Shared Property BackupFolder As String
            Get
                Return vBackupFolder
            End Get
            Set(ByVal value As String)
                vBackupFolder = value
            End Set
        End Property


        Public Shared Property DecimalPlaces As Integer
            Get
                Return vDecimalPlace
            End Get
            Set(ByVal value As Integer)
                vDecimalPlace = value
            End Set
        End Property

        Public Shared Property WindowState As Integer
            Get
                Return vWindowState
            End Get
            Set(ByVal value As Integer)
                vWindowState = value
            End Set
        End Property

        ''' <summary>
        ''' Packed ARGB value. Setting it has no visible effect until ColourMe reads it again.
        ''' </summary>
        Public Shared Property ForeColour As Integer
            Get
                Return vForeColour
            End Get
            Set(ByVal value As Integer)
                vForeColour = value
            End Set
        End Property

        Public Shared Property BackColour As Integer
            Get
                Return vBackColour
            End Get
            Set(ByVal value As Integer)
                vBackColour = value
            End Set
        End Property

        Public Shared Property Opacity As Double
            Get
                Return vOpacityVal
            End Get
            Set(ByVal value As Double)
                vOpacityVal = value
            End Set
        End Property

        Public Shared Property DataView As String
            Get
                Return vDataView
            End Get
            Set(ByVal value As String)
                vDataView = value
            End Set
        End Property

        Public Shared Property ImageColumnMatch As String
            Get
                Return vImageNameCol
            End Get
            Set(ByVal value As String)
                vImageNameCol = value
            End Set
        End Property

        Public Shared Property LinkColumnMatch As String
            Get
                Return vLinkNameCol
            End Get
            Set(ByVal value As String)
                vLinkNameCol = value
            End Set
        End Property

        ''' <summary>
        ''' Exposed as String over a Boolean field, so the getter yields "True" or "False", and the
        ''' setter needs text that converts to a Boolean or it throws an InvalidCastException.
        ''' </summary>
        Public Shared Property ShowImageColumn As String
            Get
                Return vImageCol
            End Get
            Set(ByVal value As String)
                vImageCol = value
            End Set
        End Property

        ''' <summary>
        ''' Same String-over-Boolean conversion as ShowImageColumn.
        ''' </summary>
        Public Shared Property ShowLinkColumn As String
            Get
                Return vLinkCol
            End Get
            Set(ByVal value As String)
                vLinkCol = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Facade over the two fields written to the print element.
    ''' </summary>
    Public Class Printing

        Public Shared Property prtPrinterDialog As Boolean
            Get
                Return vBtnPrintD
            End Get
            Set(ByVal value As Boolean)
                vBtnPrintD = value
            End Set
        End Property
        Public Shared Property prtLeftMargin As Integer
            Get
                Return vLeftMarg
            End Get
            Set(ByVal value As Integer)
                vLeftMarg = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Facade over the six toggles in the messages element, all True until a loaded file says
    ''' otherwise.
    ''' </summary>
    Public Class MessagePrompts
        Public Shared Property msgBeforeUpdate As Boolean
            Get
                Return vMsgBeforeUpd
            End Get
            Set(ByVal value As Boolean)
                vMsgBeforeUpd = value
            End Set
        End Property

        Public Shared Property msgAfterUpdate As Boolean
            Get
                Return vMsgAfterUpd
            End Get
            Set(ByVal value As Boolean)
                vMsgAfterUpd = value
            End Set
        End Property

        Public Shared Property msgBeforeDelete As Boolean
            Get
                Return vMsgBeforeDel
            End Get
            Set(ByVal value As Boolean)
                vMsgBeforeDel = value
            End Set
        End Property

        Public Shared Property msgAfterDelete As Boolean
            Get
                Return vMsgAfterDel
            End Get
            Set(ByVal value As Boolean)
                vMsgAfterDel = value
            End Set
        End Property

        Public Shared Property msgSaveWarning As Boolean
            Get
                Return vMsgSaveWarning
            End Get
            Set(ByVal value As Boolean)
                vMsgSaveWarning = value
            End Set
        End Property

        Public Shared Property msgRecalibrate As Boolean
            Get
                Return vMsgRecalibrate
            End Get
            Set(ByVal value As Boolean)
                vMsgRecalibrate = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Facade over the three collection slots. Each slot's folder, data path and name map to
    ''' attributes in the data element; its image sizes are read only from files past GetXML's
    ''' version gate.
    ''' </summary>
    Public Class Data
        'Sets and gets the Image Folder Path.
        Public Shared Property ImageFolder1 As String
            Get
                Return vImagePath1
            End Get
            Set(ByVal value As String)
                vImagePath1 = value
            End Set
        End Property

        'Sets and gets the Datapath to the Excel Sheet that contains Data.
        Public Shared Property DataPath1 As String
            Get
                Return vDataPath1
            End Get
            Set(ByVal value As String)
                vDataPath1 = value
            End Set
        End Property

        'Sets and gets the name given to the Collection.
        Public Shared Property CollectionName1 As String
            Get
                Return vColName1
            End Get
            Set(ByVal value As String)
                vColName1 = value
            End Set
        End Property

        ''' <summary>
        ''' Backed by a String field, so the value is turned into text on set and converted back to
        ''' Integer on get; the same holds for the other five image-size properties.
        ''' </summary>
        Public Shared Property ImageWidth1 As Integer
            Get
                Return vImgWidth1
            End Get
            Set(value As Integer)
                vImgWidth1 = value
            End Set
        End Property

        Public Shared Property ImageHeight1 As Integer
            Get
                Return vImgHeight1
            End Get
            Set(value As Integer)
                vImgHeight1 = value
            End Set
        End Property


        Public Shared Property ImageFolder2 As String
            Get
                Return vImagePath2
            End Get
            Set(ByVal value As String)
                vImagePath2 = value
            End Set
        End Property

        'Sets and gets the Datapath to the Excel Sheet that contains Data.
        Public Shared Property DataPath2 As String
            Get
                Return vDataPath2
            End Get
            Set(ByVal value As String)
                vDataPath2 = value
            End Set
        End Property

        'Sets and gets the name given to the Collection.
        Public Shared Property CollectionName2 As String
            Get
                Return vColName2
            End Get
            Set(ByVal value As String)
                vColName2 = value
            End Set
        End Property

        Public Shared Property ImageWidth2 As Integer
            Get
                Return vImgWidth2
            End Get
            Set(value As Integer)
                vImgWidth2 = value
            End Set
        End Property

        Public Shared Property ImageHeight2 As Integer
            Get
                Return vImgHeight2
            End Get
            Set(value As Integer)
                vImgHeight2 = value
            End Set
        End Property


        Public Shared Property ImageFolder3 As String
            Get
                Return vImagePath3
            End Get
            Set(ByVal value As String)
                vImagePath3 = value
            End Set
        End Property

        'Sets and gets the Datapath to the Excel Sheet that contains Data.
        Public Shared Property DataPath3 As String
            Get
                Return vDataPath3
            End Get
            Set(ByVal value As String)
                vDataPath3 = value
            End Set
        End Property

        'Sets and gets the name given to the Collection.
        Public Shared Property CollectionName3 As String
            Get
                Return vColName3
            End Get
            Set(ByVal value As String)
                vColName3 = value
            End Set
        End Property

        Public Shared Property ImageWidth3 As Integer
            Get
                Return vImgWidth3
            End Get
            Set(value As Integer)
                vImgWidth3 = value
            End Set
        End Property

        Public Shared Property ImageHeight3 As Integer
            Get
                Return vImgHeight3
            End Get
            Set(value As Integer)
                vImgHeight3 = value
            End Set
        End Property

    End Class

End Class
