' Turns registry entries and files into rows of a ListView and can hide or restore them.
' ShellItemLoader reads keys under the classes root and the current-user hive, plus the files in
' the SendTo folder. Each source method fills a shared array of column values, then calls the
' display AddItem, which builds the row and its icon and clears the array. Rows are marked
' disabled in one of two ways: RelocateEntry moves a key or file under a RegHide path segment, and
' SetHandlerDisabled writes a flag value. GetItemStatus derives each row's state from the path and
' the target file.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports W7MPCL

Namespace AppSettings
    ''' <summary>
    ''' Shared helpers plus the loader class and the status enum. The loader compares ItemKind names
    ''' as text against the status column.
    ''' </summary>
    Module ShellHelpers

        ''' <summary>
        ''' Kept as a DWORD under the current-user hive. The getter and setter pass the same key and
        ''' value names to MyClsBlnREG_DWORD, so a read reflects the last write.
        ''' </summary>
        Public Property Enabled As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EmbeddedStringTable.ReadString(5374), EmbeddedStringTable.ReadString(18423))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EmbeddedStringTable.ReadString(5374), EmbeddedStringTable.ReadString(18423), value)
            End Set
        End Property

        ''' <summary>
        ''' A case-insensitive substring test. A path such as "Foo\CmdOpenWithList" returns True.
        ''' RelocateEntry uses this result to change permissions on the parent key before renaming.
        ''' </summary>
        Public Function IsProtectedPath(ByVal regKeyPath As String) As Boolean
            If regKeyPath.ToLower.Contains("cmdopenwithlist") _
            OrElse regKeyPath.ToLower.Contains("cmdopencontaining") Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Holds the target ListView and ImageList for its whole life. Each public Add* method
        ''' appends rows for one source, and RelocateEntry, BuildTargetPath and GetItemStatus work
        ''' on the path stored in column 2 of those rows.
        ''' </summary>
        Public Class ShellItemLoader
            ''' <summary>
            ''' Eleven slots, indexes 0 to 10, one per row column: name, root text, path, blank,
            ''' command, image path, description, company, flag text, status and blank. Every source
            ''' method writes here, so a source method and the display AddItem must run in sequence
            ''' and never interleave.
            ''' </summary>
            Dim itemData(10) As String
            Private targetListView As ListView
            Private targetImageList As ImageList
            ''' <summary>
            ''' A path segment whose presence marks an entry as disabled. GetItemStatus,
            ''' RelocateEntry and AddItemFromCurrentUser all test for it by plain substring.
            ''' </summary>
            Private RegHide As String = EmbeddedStringTable.ReadString(44740)

            Public Sub New(ByVal listView As ListView, ByVal imageList As ImageList)
                targetListView = listView
                targetImageList = imageList
            End Sub

            ''' <summary>
            ''' Scans four locations under the extension's class key: two plain ones and a RegHide
            ''' copy of each. Every subkey found becomes a row. Rows from the plain and hidden
            ''' locations land in the same group and differ only by status.
            ''' </summary>
            Public Sub AddRegistryHandlers(ByVal listViewGroup As ListViewGroup, ByVal extensionName As String)

                Try
                    ' OpenSubKey returns Nothing for an absent key, so GetSubKeyNames throws and
                    ' the empty Catch skips this location. The four Try blocks are separate, so a
                    ' missing location does not stop the others.
                    Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(extensionName & EmbeddedStringTable.ReadString(43988))
                    Dim subKeyNames() As String = regKey.GetSubKeyNames()
                    For Each subKeyName As String In subKeyNames
                        AddItem(listViewGroup, regKey, extensionName & EmbeddedStringTable.ReadString(43988), subKeyName)
                    Next
                    regKey.Close()

                Catch ex As Exception
                End Try
                Try
                    ' The same location with the separator and RegHide inserted after the
                    ' extension name. This matches what BuildTargetPath produces when it disables
                    ' an entry of this kind.
                    Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(extensionName & EmbeddedStringTable.ReadString(5570) & RegHide & EmbeddedStringTable.ReadString(43988))
                    Dim subKeyNames() As String = regKey.GetSubKeyNames()
                    For Each subKeyName As String In subKeyNames
                        AddItem(listViewGroup, regKey, extensionName & EmbeddedStringTable.ReadString(5570) & RegHide & EmbeddedStringTable.ReadString(43988), subKeyName)
                    Next
                    regKey.Close()
                Catch ex As Exception
                End Try

                Try
                    ' The second location. Its keys are told apart from the first kind in AddItem
                    ' by the suffix of the key's full name.
                    Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(extensionName & EmbeddedStringTable.ReadString(44001))
                    Dim subKeyNames() As String = regKey.GetSubKeyNames()
                    For Each subKeyName As String In subKeyNames
                        AddItem(listViewGroup, regKey, extensionName & EmbeddedStringTable.ReadString(44001), subKeyName)
                    Next
                    regKey.Close()
                Catch ex As Exception
                End Try
                Try
                    ' The disabled counterpart of the previous location, with RegHide placed
                    ' between two different fixed parts.
                    Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(extensionName & EmbeddedStringTable.ReadString(44058) & RegHide & EmbeddedStringTable.ReadString(44077))
                    Dim subKeyNames() As String = regKey.GetSubKeyNames()
                    For Each subKeyName As String In subKeyNames
                        AddItem(listViewGroup, regKey, extensionName & EmbeddedStringTable.ReadString(44058) & RegHide & EmbeddedStringTable.ReadString(44077), subKeyName)
                    Next
                    regKey.Close()
                Catch ex As Exception
                End Try

            End Sub
            ''' <summary>
            ''' Fills the column slots for one subkey of regKey, then hands off to the display
            ''' AddItem. The branch taken depends on the parent key's name. Any exception that
            ''' escapes the inner Try blocks drops this one row without stopping the scan.
            ''' </summary>
            Private Sub AddItem(ByVal listViewGroup As ListViewGroup, ByVal regKey As RegistryKey, ByVal subPath As String, ByVal itemName As String)
                Try
                    Dim icon As Icon = Nothing
                    ' RegistryKey.ToString gives the full key name including the hive, so only the
                    ' ending of the parent path decides the branch. A key that ends with neither
                    ' suffix gets only the shared columns filled below.
                    If regKey.ToString().ToLower().EndsWith(EmbeddedStringTable.ReadString(43988)) Then
                        ' One child name is excluded from the name, command and flag lookups.
                        If itemName.ToLower() <> EmbeddedStringTable.ReadString(44118) Then

                            ' The default value may be a class GUID, an indirect resource
                            ' reference or plain text. The two checks below turn the first two
                            ' into readable names.
                            itemData(0) = CStr(regKey.OpenSubKey(itemName).GetValue("", ""))

                            If MatchExtractGUID.MatchGUID(itemData(0)) Then
                                itemData(0) = GetClassInfoFromClassID.GetClassName(itemData(0))
                            ElseIf itemData(0).StartsWith(EmbeddedStringTable.ReadString(44151)) Then
                                itemData(0) = GetResourceStringFromFile.GetResourceFromIndirectString(itemData(0))
                            End If

                            ' Also covers a GUID or resource reference that could not be resolved.
                            ' VB treats Nothing as equal to "", so an unset result falls back to
                            ' the key name as well.
                            If itemData(0) = "" Then
                                itemData(0) = itemName
                            End If

                            Try
                                ' The value is split into a file path and an icon index. A missing
                                ' value or an index that is not a number leaves icon as Nothing,
                                ' and the display AddItem then picks an icon from column 5.
                                Dim iconPath As String = CStr(regKey.OpenSubKey(itemName).GetValue(EmbeddedStringTable.ReadString(18065), ""))
                                If iconPath <> "" Then
                                    Dim arr() As String = MyClsIcon.SplitPathIndex(iconPath)
                                    icon = MyClsIcon.ExtractIconsByDPI(arr(0), CType(arr(1), Integer))
                                End If
                            Catch ex As Exception
                            End Try

                            ' Column 2 is the registry path relative to the classes root.
                            ' SetHandlerDisabled and RelocateEntry later act on this text.
                            itemData(2) = subPath & EmbeddedStringTable.ReadString(5570) & itemName
                            Dim tempString As String = ""
                            Try
                                tempString = CStr(regKey.OpenSubKey(itemName).GetValue(EmbeddedStringTable.ReadString(19293), ""))
                            Catch ex As Exception
                            End Try
                            If tempString <> "" Then
                                ' Column 4 gets the name of the value, not its contents. That name
                                ' is also one of the two commands GetItemStatus accepts as valid
                                ' without any file.
                                itemData(4) = EmbeddedStringTable.ReadString(19293)
                            Else
                                Try
                                    ' Otherwise the command comes from the default value of a
                                    ' child key under the item.
                                    itemData(4) = CStr(regKey.OpenSubKey(itemName & EmbeddedStringTable.ReadString(19125)).GetValue("", ""))
                                Catch ex As Exception
                                End Try
                            End If
                            If itemData(4) = "" Then
                                ' This lookup has no inner Try, so if the child key is absent the
                                ' outer Catch abandons the whole row.
                                itemData(4) = CStr(regKey.OpenSubKey(itemName & EmbeddedStringTable.ReadString(19125)).GetValue(EmbeddedStringTable.ReadString(27907), ""))
                                ' When that value is a class GUID, the class name replaces the
                                ' display name and the class's file path becomes the command.
                                If MatchExtractGUID.MatchGUID(itemData(4)) Then
                                    itemData(0) = GetClassInfoFromClassID.GetClassName(itemData(4))
                                    itemData(4) = GetClassInfoFromClassID.GetFilePath(itemData(4))
                                End If
                            End If

                            Try
                                ' The second argument is a sentinel default: an absent value
                                ' returns it, and any stored value differs from it. This is the
                                ' flag value that SetHandlerDisabled writes and deletes.
                                If regKey.OpenSubKey(itemName).GetValue(EmbeddedStringTable.ReadString(18048), EmbeddedStringTable.ReadString(44154)) <> EmbeddedStringTable.ReadString(44154) Then
                                    itemData(8) = EmbeddedStringTable.ReadString(4210)
                                End If
                            Catch ex As Exception
                                itemData(8) = ""
                            End Try
                        End If

                    ElseIf regKey.ToString().ToLower().EndsWith(EmbeddedStringTable.ReadString(44169)) Then
                        ' Handles the other kind of parent key, whose items are identified by a
                        ' class GUID.
                        Dim item As RegistryKey = regKey.OpenSubKey(itemName)
                        Dim itemID As String = ""
                        ' The GUID comes from the subkey name or, failing that, its default value.
                        ' If neither matches, itemID stays "" and the class lookups below receive
                        ' an empty ID.
                        If MatchExtractGUID.MatchGUID(itemName) Then
                            itemID = itemName
                        Else
                            Dim tempValue As String = CStr(item.GetValue("", ""))
                            If MatchExtractGUID.MatchGUID(tempValue) Then
                                itemID = tempValue
                            End If
                        End If
                        itemData(0) = GetClassInfoFromClassID.GetClassName(itemID)
                        If itemData(0) = "" Then
                            itemData(0) = itemName
                        End If
                        itemData(2) = subPath & EmbeddedStringTable.ReadString(5570) & itemName
                        itemData(4) = GetClassInfoFromClassID.GetFilePath(itemID)
                        itemData(8) = ""
                    End If


                    ' Columns shared by both branches. Column 5 is derived from the command in
                    ' column 4, and the description and company are read from that file.
                    itemData(1) = EmbeddedStringTable.ReadString(3867)
                    itemData(3) = ""
                    itemData(5) = GetFileImagePathFromCommandLine(itemData(4))
                    itemData(6) = GetFileInfo_Description(itemData(5))
                    itemData(7) = GetFileInfo_CompanyName(itemData(5))
                    ' Passes column 4 so that GetItemStatus can report Valid for the accepted
                    ' commands even when no file path was resolved.
                    itemData(9) = GetItemStatus(itemData(2), itemData(5), itemData(4))
                    itemData(10) = ""

                    ' Without an explicit icon, the display AddItem derives one from the file in
                    ' column 5.
                    If icon Is Nothing Then
                        AddItem(listViewGroup)
                    Else
                        AddItem(listViewGroup, False, "", icon)
                    End If

                Catch ex2 As Exception
                End Try

            End Sub

            ''' <summary>
            ''' Disables an entry in place by adding a flag value, instead of moving the key.
            ''' Returns False for a missing key, a missing write permission or an unrecognised root.
            ''' </summary>
            Public Function SetHandlerDisabled(ByVal rootName As String, ByVal keyPath As String, ByVal disabled As Boolean) As Boolean
                Try
                    Dim regKey As RegistryKey = Nothing
                    Select Case rootName
                        ' Only rows whose root column equals this text can be toggled. Any other
                        ' root leaves regKey Nothing, and the exception returns False.
                        Case EmbeddedStringTable.ReadString(3867)
                            regKey = Registry.ClassesRoot.OpenSubKey(keyPath, True)
                    End Select
                    ' The flag value is written with empty text, because only its presence matters
                    ' to the check in AddItem.
                    If disabled Then
                        regKey.SetValue(EmbeddedStringTable.ReadString(18048), "")
                    Else
                        ' Passing False to DeleteValue means that enabling an entry which has no
                        ' flag still succeeds.
                        regKey.DeleteValue(EmbeddedStringTable.ReadString(18048), False)
                    End If
                    regKey.Close()
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Lists each subkey of a fixed current-user key as a row. It then repeats the scan for
            ''' the RegHide child of that key.
            ''' </summary>
            Public Sub AddCurrentUserHandlers(ByVal listViewGroup As ListViewGroup)


                Dim subPath As String = EmbeddedStringTable.ReadString(44210)

                Try

                    ' When the key is absent the Catch skips this pass. The hidden pass below
                    ' still runs.
                    Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(subPath)
                    Dim subKeyNames() As String = regKey.GetSubKeyNames()
                    For Each subKeyName As String In subKeyNames
                        AddItemFromCurrentUser(listViewGroup, regKey, subPath, subKeyName)
                    Next


                Catch ex As Exception
                End Try

                Try
                    ' This path is a child of subPath. The first pass therefore also enumerates
                    ' RegHide as a name, and AddItemFromCurrentUser filters it out.
                    Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(subPath & EmbeddedStringTable.ReadString(5570) & RegHide)
                    Dim subKeyNames() As String = regKey.GetSubKeyNames()
                    For Each subKeyName As String In subKeyNames
                        AddItemFromCurrentUser(listViewGroup, regKey, subPath & EmbeddedStringTable.ReadString(5570) & RegHide, subKeyName)
                    Next
                Catch ex As Exception
                End Try

            End Sub

            ''' <summary>
            ''' Each subkey name is the item name, and its default value is the command.
            ''' GetItemStatus gets no command, so the status depends only on RegHide and whether the
            ''' file exists.
            ''' </summary>
            Private Sub AddItemFromCurrentUser(ByVal listViewGroup As ListViewGroup, ByVal regKey As RegistryKey, ByVal subPath As String, ByVal extensionName As String)
                Try
                    ' Skips the container that holds disabled entries, so that it is not listed as
                    ' an entry itself.
                    If Not extensionName.Contains(RegHide) Then
                        itemData(0) = extensionName
                        itemData(1) = EmbeddedStringTable.ReadString(3939)
                        itemData(2) = subPath & EmbeddedStringTable.ReadString(5570) & extensionName
                        itemData(3) = ""
                        itemData(4) = CStr(regKey.OpenSubKey(extensionName).GetValue("", ""))
                        itemData(5) = GetFileImagePathFromCommandLine(itemData(4))
                        itemData(6) = GetFileInfo_Description(itemData(5))
                        itemData(7) = GetFileInfo_CompanyName(itemData(5))
                        itemData(9) = GetItemStatus(itemData(2), itemData(5), "")
                        itemData(10) = ""
                        AddItem(listViewGroup)
                    End If
                Catch ex As Exception
                End Try
            End Sub
            '来自类型路径
            Public Sub AddClassesRootHandlers(ByVal listViewGroup As ListViewGroup)

                Dim subPath As String

                Try

                    ' Walks every top-level key of the classes root. This can be slow because each
                    ' key is opened in turn.
                    Dim subKeyNames() As String = Registry.ClassesRoot.GetSubKeyNames()
                    For Each subKeyName As String In subKeyNames
                        ' Looks for a fixed child path directly under the class key.
                        subPath = subKeyName & EmbeddedStringTable.ReadString(32409)
                        Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(subPath)
                        If regKey IsNot Nothing Then
                            AddItemFromClassesRoot(listViewGroup, regKey, subPath, subKeyName)
                        Else
                            ' For names with a particular prefix that lack the child directly, the
                            ' default value names a nested key, and the search is repeated there.
                            If subKeyName.StartsWith(EmbeddedStringTable.ReadString(3405)) Then
                                ' If the prefixed key has no default value, subKeyName1 is empty
                                ' and the path built below has an empty segment. When that key
                                ' does not open, AddItemFromClassesRoot receives Nothing and skips
                                ' it.
                                Dim subKeyName1 As String = CStr(Registry.ClassesRoot.OpenSubKey(subKeyName).GetValue("", ""))
                                subPath = subKeyName & EmbeddedStringTable.ReadString(5570) & subKeyName1 & EmbeddedStringTable.ReadString(32409)
                                regKey = Registry.ClassesRoot.OpenSubKey(subPath)
                                AddItemFromClassesRoot(listViewGroup, regKey, subPath, subKeyName)
                            End If
                        End If
                    Next
                Catch ex As Exception
                End Try
                Try
                    Dim subKeyNames() As String = Registry.ClassesRoot.GetSubKeyNames()
                    'subKeyName 是一个子键的名字
                    For Each subKeyName As String In subKeyNames
                        ' The second pass checks the same keys with the separator and RegHide
                        ' inserted before the fixed child, to find disabled entries.
                        subPath = subKeyName & EmbeddedStringTable.ReadString(5570) & RegHide & EmbeddedStringTable.ReadString(32409)
                        Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(subPath)
                        If regKey IsNot Nothing Then
                            AddItemFromClassesRoot(listViewGroup, regKey, subPath, subKeyName)
                        Else
                            If subKeyName.StartsWith(EmbeddedStringTable.ReadString(3405)) Then
                                ' Here every child of the prefixed key is tried, not just the one
                                ' named by its default value.
                                Dim subKeyNames2() As String = Registry.ClassesRoot.OpenSubKey(subKeyName).GetSubKeyNames()
                                For Each subKeyName2 As String In subKeyNames2
                                    subPath = subKeyName & EmbeddedStringTable.ReadString(5570) & subKeyName2 & EmbeddedStringTable.ReadString(5570) & RegHide & EmbeddedStringTable.ReadString(32409)
                                    regKey = Registry.ClassesRoot.OpenSubKey(subPath)
                                    ' The top-level name is passed, so the display name is always
                                    ' read from that key's default value, not from the nested key.
                                    AddItemFromClassesRoot(listViewGroup, regKey, subPath, subKeyName)
                                Next
                            End If
                        End If


                    Next


                Catch ex As Exception
                End Try

            End Sub
            ''' <summary>
            ''' Builds a row only when regKey carries one of the recognised command values. regKey
            ''' may be Nothing, because the callers pass whatever OpenSubKey returned.
            ''' </summary>
            Private Sub AddItemFromClassesRoot(ByVal listViewGroup As ListViewGroup, ByVal regKey As RegistryKey, ByVal subPath As String, ByVal extensionName As String)
                Try
                    If regKey IsNot Nothing Then
                        Dim ret As Boolean = False
                        '获取名称字符串
                        Dim openWithName As String = Registry.ClassesRoot.OpenSubKey(extensionName).GetValue("", "")
                        ' Command values are tried in a fixed order. The first one that is not
                        ' empty wins, and ret records that a match was found.
                        If regKey.GetValue(EmbeddedStringTable.ReadString(44299), "") <> "" Then
                            itemData(4) = regKey.GetValue(EmbeddedStringTable.ReadString(44299))
                            ret = True
                        ElseIf regKey.GetValue(EmbeddedStringTable.ReadString(19197), "") <> "" Then
                            itemData(4) = regKey.GetValue(EmbeddedStringTable.ReadString(19197))
                            ret = True
                        ElseIf regKey.GetValue(EmbeddedStringTable.ReadString(32428), EmbeddedStringTable.ReadString(44314)) <> EmbeddedStringTable.ReadString(44314) OrElse _
                                    regKey.GetValue(EmbeddedStringTable.ReadString(44319), EmbeddedStringTable.ReadString(44314)) <> EmbeddedStringTable.ReadString(44314) OrElse _
                                    regKey.GetValue(EmbeddedStringTable.ReadString(44336), EmbeddedStringTable.ReadString(44314)) <> EmbeddedStringTable.ReadString(44314) Then
                            Dim tempString As String = Registry.ClassesRoot.OpenSubKey(openWithName & EmbeddedStringTable.ReadString(44353)).GetValue("", "")
                            ' If that lookup is empty, column 4 keeps whatever it held, which is
                            ' Nothing after the last clear.
                            If tempString <> "" Then
                                itemData(4) = tempString
                            End If
                            ret = True
                        End If

                        ' Nothing is listed unless one of the three branches above matched.
                        If ret = True Then
                            Dim icon As Icon = Nothing
                            If regKey.GetValue(EmbeddedStringTable.ReadString(44392), "") <> "" Then
                                Dim arr() As String = MyClsIcon.SplitPathIndex(regKey.GetValue(EmbeddedStringTable.ReadString(44392), ""))
                                icon = MyClsIcon.ExtractIconsByDPI(arr(0), CType(arr(1), Integer))
                            End If
                            ' The display name is resolved through GetOpenWithName, which falls
                            ' back to openWithName itself.
                            itemData(0) = GetOpenWithName(openWithName)
                            itemData(1) = EmbeddedStringTable.ReadString(3867)
                            itemData(2) = subPath
                            itemData(3) = ""
                            itemData(5) = GetFileImagePathFromCommandLine(itemData(4))
                            itemData(6) = GetFileInfo_Description(itemData(5))
                            itemData(7) = GetFileInfo_CompanyName(itemData(5))
                            itemData(9) = GetItemStatus(itemData(2), itemData(5), itemData(4))
                            itemData(10) = ""
                            ' Passing True makes the display AddItem look up an icon by
                            ' openWithName when none was found here.
                            AddItem(listViewGroup, True, openWithName, icon)
                        End If
                    End If
                Catch ex As Exception
                End Try

            End Sub

            ''' <summary>
            ''' Reads a path and index pair from the default value of a child key of the class.
            ''' Returns Nothing when the key is absent, the value is empty or extraction fails.
            ''' </summary>
            Private Function GetOpenWithNameIcon(ByVal extension As String) As Icon
                Try
                    Dim tempString As String = Registry.ClassesRoot.OpenSubKey(extension & EmbeddedStringTable.ReadString(5237)).GetValue("", "")
                    If tempString <> "" Then
                        Dim arr() As String = MyClsIcon.SplitPathIndex(tempString)
                        Dim icon As Icon = MyClsIcon.ExtractIconsByDPI(arr(0), CType(arr(1), Integer))
                        If Not icon Is Nothing Then
                            Return icon
                        End If
                    End If
                Catch ex As Exception
                End Try
                Return Nothing
            End Function

            ''' <summary>
            ''' Resolution order: an indirect resource string in a named value, then the key's
            ''' default value, then the name passed in. Exceptions also fall back to the name passed
            ''' in.
            ''' </summary>
            Private Function GetOpenWithName(ByVal extension As String) As String
                Try
                    ' The StartsWith check means plain text in this value is ignored, and the
                    ' default value is used instead.
                    Dim tempString As String = Registry.ClassesRoot.OpenSubKey(extension).GetValue(EmbeddedStringTable.ReadString(44409), "")
                    If tempString <> "" AndAlso tempString.StartsWith(EmbeddedStringTable.ReadString(44151)) Then
                        tempString = GetResourceStringFromFile.GetResourceFromIndirectString(tempString)
                        If tempString <> "" Then
                            Return tempString
                        End If
                    End If


                    tempString = Registry.ClassesRoot.OpenSubKey(extension).GetValue("", "")
                    If tempString = "" Then
                        Return extension
                    End If
                    Return tempString
                Catch ex As Exception

                End Try
                Return extension
            End Function


            ''' <summary>
            '''  获取SendTo目录的所有文件
            ''' </summary>

            Public Sub AddSendToItems(ByVal listViewGroup As ListViewGroup)

                ' Files directly in the current user's SendTo folder. Subfolders are not scanned.
                Dim dirPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.SendTo)

                Try
                    Dim fileNames() As String = Directory.GetFiles(dirPath)
                    For Each fullname As String In fileNames
                        AddItemFromSendTo(listViewGroup, fullname)
                    Next
                Catch ex As Exception
                End Try


                Try
                    ' Cuts the folder path at the first regex match and appends RegHide and a
                    ' fixed tail, giving the folder where disabled SendTo files are kept.
                    dirPath = Regex.Split(dirPath, EmbeddedStringTable.ReadString(44442))(0) & RegHide & EmbeddedStringTable.ReadString(44455)

                    Dim fileNames() As String = Directory.GetFiles(dirPath)
                    For Each fullname As String In fileNames
                        AddItemFromSendTo(listViewGroup, fullname)
                    Next
                Catch ex As Exception
                End Try

            End Sub

            Private Sub AddItemFromSendTo(ByVal listViewGroup As ListViewGroup, ByVal fullname As String)
                Try
                    Dim fileInfo As FileInfo = New FileInfo(fullname)
                    ' Tests the text of the FileAttributes flags, so one attribute name excludes
                    ' the file whatever other flags are set.
                    If Not fileInfo.Attributes.ToString.ToLower.Contains(EmbeddedStringTable.ReadString(44470)) Then
                        itemData(1) = ""
                        itemData(2) = fullname
                        itemData(3) = ""
                        itemData(4) = ""

                        Dim icon As Icon = Nothing

                        Dim extension As String = Path.GetExtension(itemData(2))

                        ' Shortcut files take their target path and icon from the shortcut itself.
                        ' Column 0 is left "" so the file name is used as the display name.
                        If extension.ToLower.Contains(EmbeddedStringTable.ReadString(44483)) Then
                            Dim sa As Shortcut.ShortcutArguments = Shortcut.GetShortcutArgs(fullname)
                            itemData(0) = ""
                            itemData(5) = sa.Path
                            icon = sa.SmallIcon
                        Else
                            ' Any other extension is looked up as a class via the extension's
                            ' default value. The name, path and icon come from that class.
                            Dim classID As String = GetSendToClassID(extension)
                            If classID <> "" Then
                                itemData(0) = GetClassInfoFromClassID.GetClassName(classID)
                                itemData(5) = GetClassInfoFromClassID.GetFilePath(classID)
                                icon = GetClassInfoFromClassID.GetClassIcon(classID, False)
                            End If
                        End If

                        ' Array.Clear left this slot as Nothing, which VB's = treats as equal to
                        ' "", so unset names also fall back to the file name.
                        If itemData(0) = "" Then
                            itemData(0) = Path.GetFileNameWithoutExtension(fullname)
                        End If

                        ' Without a resolved target, the file itself is used for the version info
                        ' and the status.
                        If itemData(5) = "" Then
                            itemData(5) = fullname
                        End If

                        itemData(6) = GetFileInfo_Description(itemData(5))
                        itemData(7) = GetFileInfo_CompanyName(itemData(5))
                        itemData(9) = GetItemStatus(itemData(2), itemData(5), "")
                        itemData(10) = ""
                        AddItem(listViewGroup, False, "", icon)
                    End If
                Catch ex As Exception
                End Try
                ' Pumps the message loop after each file, so the form stays responsive during a
                ' long scan.
                System.Windows.Forms.Application.DoEvents()
            End Sub


            Private Function GetSendToClassID(ByVal extension As String) As String
                Try
                    ' A fixed text is removed from the default value to leave the class ID. An
                    ' absent extension key returns "".
                    Return Registry.ClassesRoot.OpenSubKey(extension).GetValue("", "").ToString.Replace(EmbeddedStringTable.ReadString(18458), "")
                Catch ex As Exception
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Builds the ListViewItem from itemData, attaches an icon and colours the row by its
            ''' status. It then clears itemData for the next source method.
            ''' </summary>
            Private Sub AddItem(ByVal listViewGroup As ListViewGroup, Optional ByVal ShowIconFromClassesRoot As Boolean = False, Optional ByVal openWithName As String = "", Optional ByVal icon As Icon = Nothing)
                Try
                    Dim item As New ListViewItem(itemData, listViewGroup)

                    Dim img As Icon = Nothing
                    ' Icon priority: the icon passed in; then, for class-root rows, the icon
                    ' looked up by openWithName; then the file's default icon; then the folder's
                    ' icon; and finally a fixed icon from a file in the system directory.
                    If icon Is Nothing Then
                        If (ShowIconFromClassesRoot = False) Then
                            If itemData(5) <> "" Then
                                If System.IO.File.Exists(itemData(5)) Then
                                    Try
                                        img = MyClsIcon.GetDefaultIconByDPI(itemData(5), "")
                                    Catch ex As Exception
                                    End Try
                                ElseIf System.IO.Directory.Exists(itemData(5)) Then
                                    Try
                                        img = MyClsIcon.GetFolderIconByDPI(itemData(5))
                                    Catch ex As Exception
                                    End Try
                                    If img Is Nothing Then
                                        Try
                                            ' Used only when column 5 is an existing folder whose
                                            ' own icon could not be obtained.
                                            img = MyClsIcon.ExtractIconsByDPI(System.Environment.SystemDirectory & EmbeddedStringTable.ReadString(44490), 3)
                                        Catch ex As Exception
                                        End Try
                                    End If
                                End If
                            End If
                        Else
                            img = GetOpenWithNameIcon(openWithName)
                        End If
                    Else
                        img = icon
                    End If
                    If Not img Is Nothing Then
                        ' Each icon is appended, never reused, so the item's index is the last
                        ' position in the list.
                        targetImageList.Images.Add(img)
                        item.ImageIndex = targetImageList.Images.Count - 1
                    End If

                    ' Column 9 holds an ItemKind name. Disabled rows are greyed and unchecked, and
                    ' all other rows are checked, with Missing rows shown in red.
                    If item.SubItems(9).Text = ItemKind.Disabled.ToString() Then
                        item.ForeColor = SystemColors.ControlDarkDark
                        item.Checked = False
                    Else
                        item.Checked = True
                        If item.SubItems(9).Text = ItemKind.Missing.ToString() Then
                            item.ForeColor = System.Drawing.Color.Red
                        End If
                    End If
                    targetListView.Items.Add(item)
                Catch ex2 As Exception
                End Try
                ' Resets slots 0 to 9 to Nothing. Every source method assigns slot 10 itself
                ' before calling here.
                Array.Clear(itemData, 0, itemData.Length - 1)
            End Sub
            ''' <summary>
            ''' Moves an entry between its normal place and its RegHide place. When regKey is given,
            ''' keyPath is a subkey of it; when regKey is Nothing, keyPath is a file path. Returns
            ''' False when the entry is already in the requested state or the move fails.
            ''' </summary>
            Public Function RelocateEntry(ByVal disabled As Boolean, ByVal regKey As RegistryKey, ByVal keyPath As String) As Boolean
                If Not disabled Then
                    ' Enabling acts only on entries whose path contains RegHide.
                    If keyPath.Contains(RegHide) Then

                        Try


                            If regKey IsNot Nothing Then
                                ' BuildTargetPath with disabled False strips the separator and
                                ' RegHide from the path.
                                RegistryKeyRename.RenameSubKey(regKey, keyPath, BuildTargetPath(disabled, regKey, keyPath))
                            Else
                                System.IO.File.Move(keyPath, BuildTargetPath(disabled, regKey, keyPath))
                            End If

                            Dim containerPath As String = ""
                            ' After restoring an entry, the RegHide container it came from is
                            ' located by the kind of path, so it can be removed once it is empty.
                            If keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(3852)) Then
                                containerPath = (Regex.Split(keyPath, EmbeddedStringTable.ReadString(44517)))(0) & EmbeddedStringTable.ReadString(44517)
                            ElseIf keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(44528)) Then
                                containerPath = (Regex.Split(keyPath, EmbeddedStringTable.ReadString(44571)))(0) & EmbeddedStringTable.ReadString(44571)
                            ElseIf keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(44610)) Then
                                containerPath = (Regex.Split(keyPath, RegHide))(0) & RegHide
                            ElseIf keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(44629)) Then
                                containerPath = keyPath.Replace(EmbeddedStringTable.ReadString(32409), "")
                            ElseIf keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(44648)) Then
                                containerPath = Regex.Split(keyPath, EmbeddedStringTable.ReadString(44442))(0) & EmbeddedStringTable.ReadString(44442)
                            End If

                            ' A container path containing this text is treated as a folder; any
                            ' other is treated as a registry key under regKey.
                            If Not containerPath.ToLower().Contains(EmbeddedStringTable.ReadString(44663)) Then
                                If regKey.OpenSubKey(containerPath).GetSubKeyNames().Length = 0 Then
                                    ' Deletes from the start of the path through RegHide, so the
                                    ' whole hidden container goes once its last entry has been
                                    ' moved out.
                                    regKey.DeleteSubKeyTree((Regex.Split(containerPath, RegHide))(0) & RegHide)
                                End If
                            Else
                                If Directory.GetFiles(containerPath).Length = 0 Then
                                    System.IO.Directory.Delete(Regex.Split(containerPath, RegHide)(0) & RegHide, True)
                                End If
                            End If


                            Return True
                        Catch ex As Exception
                            Return False
                        End Try

                    End If
                Else
                    If Not keyPath.Contains(RegHide) Then

                        Try
                            Dim parentPath As String

                            If regKey IsNot Nothing Then
                                ' Protected keys have permissions changed on their parent before
                                ' the rename, so that RenameSubKey can work on them.
                                If IsProtectedPath(keyPath) = True Then
                                    parentPath = Regex.Split(keyPath, EmbeddedStringTable.ReadString(44517))(0)
                                    RegistryPermission.ChangeRegistrKeyPermission(regKey, parentPath.Remove(parentPath.Length - 1, 1), False)
                                End If
                                ' The rename's own result is returned, so a failed rename reports
                                ' False without throwing.
                                Return RegistryKeyRename.RenameSubKey(regKey, keyPath, BuildTargetPath(disabled, regKey, keyPath))
                            Else
                                ' The hidden target folder is created on first use before the file
                                ' is moved into it.
                                Dim dir As String = System.IO.Path.GetDirectoryName(BuildTargetPath(disabled, regKey, keyPath))
                                If Not System.IO.Directory.Exists(dir) Then
                                    System.IO.Directory.CreateDirectory(dir)
                                End If
                                System.IO.File.Move(keyPath, BuildTargetPath(disabled, regKey, keyPath))
                                Return True
                            End If

                        Catch ex As Exception
                            Return False
                        End Try
                    End If
                End If
                ' Reached when the entry is already in the requested state: enabling a path
                ' without RegHide, or disabling a path that has it.
                Return False

            End Function
            ''' <summary>
            ''' Computes where an entry belongs after the toggle. On any exception, or when no
            ''' pattern matches, it returns keyPath unchanged, and RelocateEntry then renames onto
            ''' the same path.
            ''' </summary>
            Public Function BuildTargetPath(ByVal disabled As Boolean, ByVal regKey As RegistryKey, ByVal keyPath As String) As String
                Try
                    If Not disabled Then

                        ' Enabling removes the separator plus RegHide. For example, a path made of
                        ' P, the separator, RegHide and Q becomes P followed by Q.
                        Return keyPath.Replace(EmbeddedStringTable.ReadString(5570) & RegHide, "")
                    Else


                        ' Disabling picks a rule by the kind of path. Each rule splits at a fixed
                        ' pattern and puts RegHide between the two parts, so that RelocateEntry
                        ' and the Add* scans can find the entry again.
                        If keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(3852)) Then
                            Return Regex.Split(keyPath, EmbeddedStringTable.ReadString(44517))(0) & RegHide & EmbeddedStringTable.ReadString(43988) & Regex.Split(keyPath, EmbeddedStringTable.ReadString(44517))(1)
                        ElseIf keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(44528)) Then
                            Return Regex.Split(keyPath, EmbeddedStringTable.ReadString(44571))(0) & RegHide & EmbeddedStringTable.ReadString(44077) & Regex.Split(keyPath, EmbeddedStringTable.ReadString(44571))(1)
                        ElseIf keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(44610)) Then
                            Return Regex.Split(keyPath, EmbeddedStringTable.ReadString(44676))(0) & EmbeddedStringTable.ReadString(44691) & RegHide & Regex.Split(keyPath, EmbeddedStringTable.ReadString(44676))(1)
                        ElseIf keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(44629)) Then
                            ' This kind keeps only the part before the split and appends RegHide
                            ' plus the fixed child, matching the hidden paths scanned by
                            ' AddClassesRootHandlers.
                            Return Regex.Split(keyPath, EmbeddedStringTable.ReadString(44708))(0) & RegHide & EmbeddedStringTable.ReadString(32409)
                        ElseIf keyPath.ToLower().Contains(EmbeddedStringTable.ReadString(44648)) Then
                            Return Regex.Split(keyPath, EmbeddedStringTable.ReadString(44442))(0) & RegHide & EmbeddedStringTable.ReadString(44455) & Regex.Split(keyPath, EmbeddedStringTable.ReadString(44442))(1)
                        End If
                    End If
                Catch ex As Exception
                End Try
                Return keyPath
            End Function
            ''' <summary>
            ''' The checks run in order: RegHide in the path means Disabled; an existing file or
            ''' folder means Valid; two fixed commands count as Valid; everything else is Missing.
            ''' </summary>
            Public Function GetItemStatus(ByVal keyPath As String, ByVal programFilePath As String, Optional ByVal command As String = "") As String
                If keyPath.Contains(RegHide) Then
                    Return ItemKind.Disabled.ToString()
                ElseIf Not programFilePath = "" AndAlso (System.IO.File.Exists(programFilePath) OrElse System.IO.Directory.Exists(programFilePath)) Then
                    Return ItemKind.Valid.ToString()
                ElseIf command = EmbeddedStringTable.ReadString(44725) OrElse command = EmbeddedStringTable.ReadString(19293) Then
                    Return ItemKind.Valid.ToString()
                Else
                    Return ItemKind.Missing.ToString()
                End If
            End Function

            ''' <summary>
            ''' A GUID command is resolved through its class's file path, and anything else is
            ''' parsed as a command line. Failures give "".
            ''' </summary>
            Private Function GetFileImagePathFromCommandLine(ByVal command As String) As String
                Dim result As String = ""
                Try
                    If MatchExtractGUID.MatchGUID(command) Then
                        result = GetClassInfoFromClassID.GetFilePath(command)
                    Else
                        result = ParseFilePath.GetFileImagePathFromCommandLine(command)
                    End If
                Catch ex As Exception
                End Try
                Return result
            End Function

            ''' <summary>
            ''' Returns "" when the file is missing or unreadable, because GetVersionInfo throws in
            ''' that case.
            ''' </summary>
            Private Function GetFileInfo_Description(ByVal exefileName As String) As String
                Try
                    Return FileVersionInfo.GetVersionInfo(exefileName).FileDescription
                Catch ex As Exception
                End Try
                Return ""
            End Function

            Private Function GetFileInfo_CompanyName(ByVal exefileName As String) As String
                Try
                    Return FileVersionInfo.GetVersionInfo(exefileName).CompanyName
                Catch ex As Exception
                End Try
                Return ""
            End Function

            ''' <summary>
            ''' Returns "" when the key is absent, because OpenSubKey then returns Nothing and the
            ''' call throws.
            ''' </summary>
            Public Function ReadDefaultRegistryValue(ByVal keyPath As String) As String
                Try
                    Return CStr(Registry.ClassesRoot.OpenSubKey(keyPath).GetValue("", ""))
                Catch ex As Exception
                    Return ""
                End Try
            End Function
        End Class

        ''' <summary>
        ''' The names of these members are stored as text in column 9 and compared as text in the
        ''' display AddItem, so renaming one changes how rows are coloured.
        ''' </summary>
        Public Enum ItemKind
            Valid
            Disabled
            Missing
        End Enum
    End Module
End Namespace
