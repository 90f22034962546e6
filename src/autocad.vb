' your application might only apply to specific applications and thus may only require a sub-section of these procedures
Module autocad
' variables
Dim acad_path As String
''' <summary>
''' The single form instance that every routine in this module reads and updates. Its drive list
''' drives the scan, its checklist shows the programs found, and its status label shows progress, so
''' a different asetup instance shown elsewhere would not receive these updates.
''' </summary>
Friend azet As New asetup
''' <summary>
''' Runs a breadth-first search of each checked drive for the executable names below. The queue of
''' folders lives on disk in arborcad_acad_temp1.tmp, with arborcad_acad_temp2.tmp as the scratch
''' copy. Each hit fills row acad_total of acad_path_array (column 0 the folder, column 2 the
''' version label) and adds a checklist line through add_cadder; find_acad completes the other
''' columns afterwards. Paths are joined by plain concatenation, so each drive entry and every
''' queued folder must end with a backslash.
''' </summary>
Friend Sub find_acads()
        ' Step marker, set before each risky call so the error message reports where the scan
        ' stopped. The values 25 to 31 are set in two separate blocks, so those codes point to
        ' either block.
        Dim q As Byte
        On Error GoTo finali
        ' Counts the checked drives the scan has started and is shown after the dot in the error
        ' code. For example, "Error Code: 42.2" means step 42 on the second checked drive.
        Dim pook As Short
        pook = 0
        Dim vyt As Short
        ' Rows are written from index 0, so a new scan overwrites the rows of any earlier scan
        ' rather than appending to them.
        acad_total = 0
        For vyt = 0 To azet.drve_lb.Items.Count - 1
            q = 1
            If azet.drve_lb.GetItemChecked(vyt) Then
                q = 2
                ' SelectedItem is what supplies the drive text written below, so the row must be
                ' selected before it is read.
                azet.drve_lb.SetSelected(vyt, True)
                q = 3
                ' Seeds the queue with one line, the drive text itself, such as "D:\".
                ' FileMode.Create truncates whatever an earlier drive left in the file.
                sw = New IO.StreamWriter(IO.File.Open(napp_path & "arborcad_acad_temp1.tmp", IO.FileMode.Create))
                pook = pook + 1
                q = 4
                sw.WriteLine(azet.drve_lb.SelectedItem)
                q = 5
                sw.Close()
                q = 6
                ' The stop flag is reset at the start of each checked drive.
                stopit = 0
                Dim sooz As String
                ' Any non-empty value works here. It only lets the Do While test pass the first
                ' time, and it is cleared at once at the top of the loop.
                sooz = "5"
                Do While sooz <> ""
                    q = 7
                    sooz = ""
                    sw = New IO.StreamWriter(IO.File.Open(napp_path & "arborcad_acad_temp2.tmp", IO.FileMode.Create))
                    q = 8
                    sr = New IO.StreamReader(IO.File.Open(napp_path & "arborcad_acad_temp1.tmp", IO.FileMode.Open))
                    q = 9
                    ' Dequeues the head: the first non-blank line read becomes the folder to
                    ' visit, and every later line is copied to temp2. A blank line met before the
                    ' first non-blank one is skipped, because sooz is still empty when the next
                    ' line arrives.
                    Do While sr.Peek >= 0
                        q = 10
                        tp = sr.ReadLine()
                        q = 11
                        If sooz <> "" Then
                            sw.WriteLine(tp)
                        Else
                            sooz = tp
                        End If
                    Loop
                    q = 12
                    sr.Close()
                    q = 13
                    sw.Close()
                    q = 14
                    ' copy_file is given temp2 as source and temp1 as target, so temp1 now carries
                    ' the queue without the folder just taken.
                    copy_file(napp_path & "arborcad_acad_temp2.tmp", napp_path & "arborcad_acad_temp1.tmp")
                    q = 15
                    ' An empty read means the queue ran out, so this drive is done. The status
                    ' stays on screen for two seconds before the next checked drive begins.
                    If sooz = "" Then
                        q = 16
                        azet.sook.Text = "Finished"
                        azet.sook.Refresh()
                        wait(2.0!)
                        Exit Do
                    End If
                    q = 17
                    azet.sook.Text = "Searching:  " & sooz
                    azet.sook.Refresh()
                    ' DoEvents lets the form handle clicks while the scan runs, which is where a
                    ' stop request can set stopit. A stop ends the whole scan, not just this
                    ' drive, and no further drives are searched.
                    Application.DoEvents()
                    If stopit Then
                        Exit Sub
                    End If
                    ' CD or bin folder?
                    q = 18
                    Dim pol As String
                    ' Dir with a file pattern returns the file name when it exists in sooz, and ""
                    ' otherwise. One folder may hold several of the names checked here, and each
                    ' match adds its own row and its own prompt.
                    pol = Dir(sooz & "aclt.exe")
                    q = 19
                    If pol <> "" Then
                        q = 20
                        ' The row is filled before add_cadder, because add_cadder reads columns 0
                        ' and 2 of that row to build the checklist text.
                        acad_path_array(0, acad_total) = sooz
                        q = 21
                        acad_path_array(2, acad_total) = get_version_nam(sooz) & " LT"
                        q = 22
                        add_cadder(acad_total)
                        q = 23
                        ' acad_total rises only after its row is complete, so it counts full rows
                        ' and is the next free index.
                        acad_total = acad_total + 1
                        tp = "Detected the following AutoCAD LT program...." & nl & nl
                        tp = tp & "            " & sooz & pol & nl & nl
                        tp = tp & "Select YES if you have further versions which you wish to list." & nl & nl
                        ' Answering No ends the whole scan at once, skipping the rest of the queue
                        ' and any later checked drives. The temp files keep whatever they last
                        ' held.
                        If MsgBox(tp, vbYesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        q = 24
                    End If
                    q = 25
                    pol = Dir(sooz & "acadlt.exe")
                    q = 26
                    If pol <> "" Then
                        q = 27
                        acad_path_array(0, acad_total) = sooz
                        q = 28
                        acad_path_array(2, acad_total) = get_version_nam(sooz) & " LT"
                        q = 29
                        add_cadder(acad_total)
                        q = 30
                        acad_total = acad_total + 1
                        tp = "Detected the following AutoCAD LT program...." & nl & nl
                        tp = tp & "            " & sooz & pol & nl & nl
                        tp = tp & "Select YES if you have further versions which you wish to list." & nl & nl
                        If MsgBox(tp, vbYesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        q = 31
                    End If
                    ' Keyscape
                    q = 25
                    pol = Dir(sooz & "kslt.exe")
                    q = 26
                    If pol <> "" Then
                        q = 27
                        acad_path_array(0, acad_total) = sooz
                        q = 28
                        ' This name gets its own suffix on the label, so its checklist line can be
                        ' told apart from the other LT rows found in the same folder.
                        acad_path_array(2, acad_total) = get_version_nam(sooz) & " KeyScape LT"
                        q = 29
                        add_cadder(acad_total)
                        q = 30
                        acad_total = acad_total + 1
                        tp = "Detected the following Keyscape program...." & nl & nl
                        tp = tp & "            " & sooz & pol & nl & nl
                        tp = tp & "Select YES if you have further versions which you wish to list." & nl & nl
                        If MsgBox(tp, vbYesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        q = 31
                    End If
                    q = 32
                    pol = Dir(sooz & "acad.exe")
                    q = 33
                    If pol <> "" Then
                        q = 34
                        acad_path_array(0, acad_total) = sooz
                        q = 35
                        ' A match on this name gets the bare label, for example "2010", while the
                        ' three names above add a suffix. get_acad_ver only recognises bare
                        ' labels.
                        acad_path_array(2, acad_total) = get_version_nam(sooz)
                        q = 36
                        add_cadder(acad_total)
                        q = 37
                        acad_total = acad_total + 1
                        tp = "Detected the following AutoCAD program...." & nl & nl
                        tp = tp & "           " & sooz & pol & nl & nl
                        tp = tp & "Select YES if you have further versions which you wish to list." & nl & nl
                        If MsgBox(tp, vbYesNo, "Found AutoCAD program") = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        q = 38
                    End If
                    q = 39
                    ' Starts a Dir enumeration of sooz. The Directory attribute adds folders to
                    ' the results, but plain files still come back along with "." and "..".
                    pol = Dir(sooz, FileAttribute.Directory)
                    q = 40
                    ' Rebuilds the queue in two steps. First the entries still in temp1 are copied
                    ' to temp2, with blank lines dropped; then the subfolders of sooz are appended
                    ' after them, which keeps the visit order breadth-first. sw stays open through
                    ' the enumeration below.
                    sw = New IO.StreamWriter(IO.File.Open(napp_path & "arborcad_acad_temp2.tmp", IO.FileMode.Create))
                    q = 41
                    sr = New IO.StreamReader(IO.File.Open(napp_path & "arborcad_acad_temp1.tmp", IO.FileMode.Open))
                    q = 42
                    Do While sr.Peek >= 0
                        q = 43
                        tp = sr.ReadLine()
                        q = 44
                        If tp <> "" Then
                            sw.WriteLine(tp)
                        End If
                        q = 45
                    Loop
                    q = 46
                    sr.Close()
                    q = 47
                    ' Dir() without arguments continues the enumeration started above. Its
                    ' position is process-wide, so nothing inside this loop may call Dir with
                    ' arguments. scan_dir reads attributes through IO.File and leaves that
                    ' position alone.
                    Do While pol <> ""
                        q = 48
                        ' Dir with the Directory attribute also returns plain files, so only
                        ' folders are queued (see scan_dir).
                        If scan_dir(sooz & pol) Then
                            q = 49
                            ' "." and ".." pass scan_dir because they are directory entries
                            ' without the link bit. Queuing them would revisit the same folder or
                            ' its parent endlessly.
                            If pol <> "." And pol <> ".." Then
                                q = 50
                                ' The trailing backslash added here lets the next visit
                                ' concatenate file names straight onto the path. For example,
                                ' "D:\" and "Tools" are queued as "D:\Tools\".
                                sw.WriteLine(sooz & pol & "\")
                                q = 51
                            End If
                        End If
                        q = 52
                        pol = Dir()
                        q = 53
                    Loop
                    q = 54
                    sw.Close()
                    q = 55
                    ' temp1 now holds the remaining entries followed by the new subfolders, ready
                    ' for the next dequeue.
                    copy_file(napp_path & "arborcad_acad_temp2.tmp", napp_path & "arborcad_acad_temp1.tmp")
                    q = 56
                Loop
                q = 57
            End If
            q = 58
        Next vyt
        q = 59
        Exit Sub
' Reached on any runtime error in the scan. The shared reader and writer are closed so the temp
' files are not left locked for the next scan; closing a stream that is already closed does not
' throw.
finali:
        If sr IsNot Nothing Then sr.Close()
        If sw IsNot Nothing Then sw.Close()
        ' Shows the step marker and the drive count. For example, "Error Code: 8.1" means opening
        ' the queue file for reading failed on the first checked drive.
        MsgBox("Error Code: " & CStr(q) & "." & pook, MsgBoxStyle.Critical, "Error")
        MsgBox("Scan aborted due to file error; possibly related to scanning an empty CD, DVD or other drive." & nl & nl & "Check that all 'checked' drives are in use.", MsgBoxStyle.Critical, "Error in AutoCAD Scan")
        Exit Sub
End Sub
''' <summary>
''' True for a folder the scan may enter: a directory that is not a link (ReparsePoint), which
''' could lead back up the tree so the scan never ends. An entry whose attributes cannot be read
''' is passed over rather than ending the scan.
''' </summary>
Private Function scan_dir(ByVal p As String) As Boolean
        Try
            ' Masks both bits and compares the result with Directory alone. A plain folder gives
            ' Directory, a junction or symbolic link to a folder gives Directory Or ReparsePoint,
            ' and an ordinary file gives 0, so only the first case returns True.
            Return (IO.File.GetAttributes(p) And (IO.FileAttributes.Directory Or IO.FileAttributes.ReparsePoint)) = IO.FileAttributes.Directory
        Catch
            Return False
        End Try
End Function
''' <summary>
''' Returns the last folder name of a path that ends with a backslash, without that backslash. For
''' "C:\Apps\CAD 2010\" (17 characters), the last backslash before the end is at position 8, so Mid
''' takes the 17-8-1 = 8 characters "CAD 2010". With no backslash before the final character, the
''' result is "".
''' </summary>
Friend Function get_acad_namea(ByVal bc As String) As String
        Dim thole As String
        thole = ""
        Dim vyt As Short
        ' The loop stops one short of the end, so the trailing backslash is never taken as the
        ' last separator. The final character is always dropped, so a path without a trailing
        ' backslash loses the last letter of its name.
        For vyt = 1 To Len(bc) - 1
            If Mid(bc, vyt, 1) = "\" Then
                thole = Mid(bc, vyt + 1, Len(bc) - vyt - 1)
            End If
        Next vyt
        Return thole
End Function
''' <summary>
''' Returns wp when it holds any of the listed menu or customisation files, and "" otherwise.
''' get_adaxa uses it to confirm that a candidate folder is a real support folder. wp must end with
''' a backslash, and the order of the checks does not change the result.
''' </summary>
Private Function peepop(ByVal wp As String) As String
        Dim sooz As String
        sooz = Dir(wp & "acad.mnc")
        If sooz <> "" Then
            Return wp
        End If
        sooz = Dir(wp & "aclt.cui")
        If sooz <> "" Then
            Return wp
        End If
        sooz = Dir(wp & "acadlt.cui")
        If sooz <> "" Then
            Return wp
        End If
        sooz = Dir(wp & "acadlt.cuix")
        If sooz <> "" Then
            Return wp
        End If
        sooz = Dir(wp & "acad.cui")
        If sooz <> "" Then
            Return wp
        End If
        sooz = Dir(wp & "acad.cuix")
        If sooz <> "" Then
            Return wp
        End If
        sooz = Dir(wp & "aclt.mns")
        If sooz <> "" Then
            Return wp
        End If
        Return ""
End Function
''' <summary>
''' Returns jubba joined to the first subfolder whose name starts with ugga, ignoring case, or ""
''' when none does or jubba cannot be listed. For example, ugga "CAD 2010" matches a folder "CAD
''' 2010 - English". The result has no trailing backslash, which is why get_adaxa's suffix begins
''' with one. jubba itself must end with a backslash.
''' </summary>
Friend Function hunt_aca(ByVal jubba As String, ByVal ugga As String) As String
        Dim soo As String
        soo = ""
        soo = Dir(jubba, FileAttribute.Directory)
        Do While soo <> ""
            ' GetAttr has no error handler here, so an entry whose attributes cannot be read
            ' raises an error to the caller. The directory test is needed because Dir also returns
            ' plain files.
            If (GetAttr(jubba & soo) And FileAttribute.Directory) = FileAttribute.Directory Then
                If soo <> "." And soo <> ".." Then
                    ' The length test makes sure a name shorter than the prefix is never compared
                    ' against it.
                    If Len(soo) >= Len(ugga) Then
                        If ugga.ToUpper() = Mid(soo, 1, Len(ugga)).ToUpper() Then
                            Return (jubba & soo)
                        End If
                    End If
                End If
            End If
            soo = Dir()
        Loop
        Return ""
End Function
''' <summary>
''' Returns napp_path up to, but not including, the first "appdata" segment found ignoring case. For
''' example, "C:\Users\me\AppData\Roaming\App\" gives "C:\Users\me\". It returns "" when there is no
''' such segment, and the callers then search a path relative to the current folder.
''' </summary>
Friend Function remove_appdata() As String
        Dim moook As Short
        For moook = 1 To Len(napp_path)
            ' A match must start before Len minus 7, so at least two characters of napp_path
            ' follow "appdata".
            If moook < (Len(napp_path) - Len("appdata")) Then
                If Mid(napp_path, moook, Len("appdata")).ToUpper() = "appdata".ToUpper() Then
                    Return Mid(napp_path, 1, moook - 1)
                End If
            End If
        Next
        Return ""
End Function
''' <summary>
''' Finds the per-user support folder for the version folder name suv. get_ooo turns the name into a
''' release code. hunt_aca then looks under the roaming, local and locallow profile folders, in that
''' order, for a vendor subfolder starting with suv, and the first candidate that peepop accepts is
''' returned. For example, a name matching get_ooo's 2010 entry gives "r18", so the candidate reads
''' parent &amp; "\r18\enu\support\".
''' </summary>
Friend Function get_adaxa(ByVal suv As String) As String
        ' suv = version name
        Dim g1 As String
        g1 = get_ooo(suv)
        ' Names missing from get_ooo's table stop here, so those programs fall back to their own
        ' support folder in find_acad.
        If g1 = "" Then
            Return ""
        End If
        Dim blad As String
        ' The middle folder is fixed to "enu", so profile layouts with any other folder name at
        ' that level are not found.
        blad = "\" & g1 & "\enu\support\"
        ' first, try appdata:
        tp = remove_appdata()
        ' remove_appdata is called again for each root below because tp is overwritten by
        ' hunt_aca's result.
        tp = hunt_aca(tp & "appdata\roaming\Autodesk\", suv)
        If tp <> "" Then
            If peepop(tp & blad) <> "" Then
                ' The returned path ends with the backslash from blad, as install_iconz and kilo
                ' require.
                Return (tp & blad)
            End If
        End If
        ' then try local
        tp = hunt_aca(remove_appdata() & "appdata\local\Autodesk\", suv)
        If tp <> "" Then
            If peepop(tp & blad) <> "" Then
                Return (tp & blad)
            End If
        End If
        ' then try locallow
        tp = hunt_aca(remove_appdata() & "appdata\locallow\Autodesk\", suv)
        If tp <> "" Then
            If peepop(tp & blad) <> "" Then
                Return (tp & blad)
            End If
        End If
        ' Cleared so that, when napp_path has no "local settings" segment, hunt_aca below is given
        ' "" as its folder.
        tp = ""
        ' now try checking for local application settings in XP
        Dim moook As Short
        ' Handles an older profile layout: the same prefix scan as remove_appdata but for "local
        ' settings", with "application data\" and the vendor folder placed after the prefix
        ' instead.
        For moook = 1 To Len(napp_path)
            If moook < (Len(napp_path) - Len("local settings")) Then
                If Mid(napp_path, moook, Len("local settings")).ToUpper() = "local settings".ToUpper() Then
                    tp = Mid(napp_path, 1, moook - 1)
                    tp = tp & "application data\Autodesk\"
                    Exit For
                End If
            End If
        Next
        tp = hunt_aca(tp, suv)
        If tp <> "" Then
            If peepop(tp & blad) <> "" Then
                Return (tp & blad)
            End If
        End If
        Return ""
End Function
''' <summary>
''' Runs a full scan, then completes each row found: column 1 is cleared, column 3 gets the support
''' folder, and column 4 the per-version output folder. The checklist is cleared first, so item i of
''' the list matches row i of acad_path_array. The three controls are re-enabled once the row loop
''' completes.
''' </summary>
Friend Sub find_acad()
        ' scans drives for presence of acad
        error_find_support = False
        error_find_acad = False
        ' Items.Count is used as a Boolean, so any nonzero count is True.
        If azet.acad_clb.Items.Count Then
            azet.acad_clb.Items.Clear()
        End If
        azet.acad_clb.Refresh()
        find_acads()
        If acad_total = 0 Then
            MsgBox("No AutoCAD programs (acad.exe, acadlt.exe or aclt.exe) were detected on the selected drives.", MsgBoxStyle.Exclamation, "Scan Complete")
        End If
        ' acad_total is used as a Boolean here, so any nonzero value means at least one row
        ' exists.
        If acad_total Then
            Dim gee As Byte
            Dim soo As String
            ' gee is a Byte, so the loop assumes fewer than 256 rows.
            For gee = 0 To acad_total - 1
                acad_path = acad_path_array(0, gee)
                acad_path_array(1, gee) = ""
                soo = Dir(acad_path, FileAttribute.Directory)
                ' The last folder name of the program path selects the profile folder. A program
                ' folder whose name matches a get_ooo entry, ignoring case, is looked up under
                ' that name.
                acad_path_array(3, gee) = get_adaxa(get_acad_namea(acad_path))
                ' When no profile folder was accepted, the support subfolder inside the program
                ' folder is used. That fallback is not checked for existence.
                If acad_path_array(3, gee) = "" Then
                    acad_path_array(3, gee) = acad_path & "support\"
                End If
                acad_path_array(4, gee) = get_wibbli(gee)
            Next
        End If
        azet.ssbut.Enabled = True
        azet.drve_lb.Enabled = True
        azet.acad_clb.Enabled = True
End Sub
''' <summary>
''' Builds the checklist text from row free: the fixed prefix, the label from column 2, five spaces,
''' then the folder from column 0 in square brackets.
''' </summary>
Friend Sub add_cadder(ByVal free As Byte)
        Dim opak As String
        opak = "AutoCAD " & acad_path_array(2, free)
        opak = opak & "     [" & acad_path_array(0, free) & "]"
        azet.acad_clb.Items.Add(opak)
        azet.acad_clb.Refresh()
End Sub
''' <summary>
''' Returns the per-version output folder under the application folder, named from the label in
''' column 2, with no trailing backslash; get_ot adds one. Two rows with the same label share this
''' folder.
''' </summary>
Friend Function get_wibbli(ByVal gv As Short) As String
        Return (napp_path & "arborcad_ae_autocad\AutoCAD " & acad_path_array(2, gv))
End Function
''' <summary>
''' Matches the whole name exactly against a fixed table, ignoring case, and returns "" for anything
''' else, including names with extra text. The code returned becomes one folder level in get_adaxa's
''' candidate path.
''' </summary>
Friend Function get_ooo(ByVal suv As String) As String
        ' return the current AutoCAD formatted version code
        If suv.ToUpper() = "autocad 2000".ToUpper() Then Return "r15.0"
        If suv.ToUpper() = "autocad 2000i".ToUpper() Then Return "r15.1"
        If suv.ToUpper() = "autocad 2002".ToUpper() Then Return "r15.6"
        If suv.ToUpper() = "autocad 2004".ToUpper() Then Return "r16.0"
        If suv.ToUpper() = "autocad 2005".ToUpper() Then Return "r16.1"
        If suv.ToUpper() = "autocad 2006".ToUpper() Then Return "r16.2"
        If suv.ToUpper() = "autocad 2007".ToUpper() Then Return "r17.0"
        If suv.ToUpper() = "autocad 2008".ToUpper() Then Return "r17.1"
        If suv.ToUpper() = "autocad 2009".ToUpper() Then Return "r17.2"
        If suv.ToUpper() = "autocad 2010".ToUpper() Then Return "r18"
        If suv.ToUpper() = "autocad 2011".ToUpper() Then Return "r18.1"
        If suv.ToUpper() = "autocad 2012".ToUpper() Then Return "r18.2"
        If suv.ToUpper() = "autocad 2013".ToUpper() Then Return "r19"
        If suv.ToUpper() = "autocad 2014".ToUpper() Then Return "r19.1"
        If suv.ToUpper() = "autocad lt 2004".ToUpper() Then Return "r9"
        If suv.ToUpper() = "autocad lt 2005".ToUpper() Then Return "r10"
        If suv.ToUpper() = "autocad lt 2006".ToUpper() Then Return "r11"
        If suv.ToUpper() = "autocad lt 2007".ToUpper() Then Return "r12"
        If suv.ToUpper() = "autocad lt 2008".ToUpper() Then Return "r13"
        If suv.ToUpper() = "autocad lt 2009".ToUpper() Then Return "r14"
        ' it appears CADTools data is wrong - LT2010 uses r15
        If suv.ToUpper() = "autocad lt 2010".ToUpper() Then Return "r15"
        If suv.ToUpper() = "autocad lt 2011".ToUpper() Then Return "r16"
        If suv.ToUpper() = "autocad lt 2012".ToUpper() Then Return "r17"
        If suv.ToUpper() = "autocad lt 2013".ToUpper() Then Return "r18"
        If suv.ToUpper() = "autocad lt 2014".ToUpper() Then Return "r20"
        Return ""
End Function
''' <summary>
''' Builds the path of one generated menu file. rs picks the extension in the order mnu, mnr, mnc,
''' mns, cui, and slu picks the folder: 0 for get_wibbli's per-version folder, 1 for column 1 of the
''' current row. Any other pair gives "". For example, rs 4 with slu 0 gives
''' get_wibbli(acad_current) &amp; "\arborcad_ae_toolbar.cui". find_acad sets column 1 to "", so slu
''' 1 paths then begin with "\".
''' </summary>
Friend Function get_ot(ByVal rs As Byte, ByVal slu As Byte) As String
        ' returns a tmenu/tmenu data path/name depending on the local/global version request
        ' rs = 0,1,2,3,4
        ' slu = 0,1
        Dim acade_z As String
        acade_z = "ae"
        If slu = 0 And rs = 0 Then
            Return (get_wibbli(acad_current) & "\arborcad_" & acade_z & "_toolbar.mnu")
        End If
        If slu = 0 And rs = 1 Then
            Return (get_wibbli(acad_current) & "\arborcad_" & acade_z & "_toolbar.mnr")
        End If
        If slu = 0 And rs = 2 Then
            Return (get_wibbli(acad_current) & "\arborcad_" & acade_z & "_toolbar.mnc")
        End If
        If slu = 0 And rs = 3 Then
            Return (get_wibbli(acad_current) & "\arborcad_" & acade_z & "_toolbar.mns")
        End If
        If slu = 0 And rs = 4 Then
            Return (get_wibbli(acad_current) & "\arborcad_" & acade_z & "_toolbar.cui")
        End If
        If slu = 1 And rs = 0 Then
            Return (acad_path_array(1, acad_current) & "\arborcad_" & acade_z & "_toolbar.mnu")
        End If
        If slu = 1 And rs = 1 Then
            Return (acad_path_array(1, acad_current) & "\arborcad_" & acade_z & "_toolbar.mnr")
        End If
        If slu = 1 And rs = 2 Then
            Return (acad_path_array(1, acad_current) & "\arborcad_" & acade_z & "_toolbar.mnc")
        End If
        If slu = 1 And rs = 3 Then
            Return (acad_path_array(1, acad_current) & "\arborcad_" & acade_z & "_toolbar.mns")
        End If
        If slu = 1 And rs = 4 Then
            Return (acad_path_array(1, acad_current) & "\arborcad_" & acade_z & "_toolbar.cui")
        End If
        Return ""
End Function
''' <summary>
''' Expands the template text from get_dax and writes it to the .mnu path from get_ot(0, 0). "##"
''' followed by X, Z, Q, T, L or P becomes a double-quoted path under the application folder, passed
''' through flip_slash. "@" becomes a double quote, and every other character is copied. The handler
''' below swallows errors, so the outcome is reported only through error_install_tmenu.
''' </summary>
Friend Sub install_tmenua()
        On Error GoTo finali
        tp = get_dax()
        Dim slooch As String
        slooch = ""
        Dim eddil As Byte
        eddil = 0
        Dim moook As Short
        For moook = 1 To Len(tp)
            ' Mid past the end returns "" instead of raising an error, so a "#" at the very end of
            ' the text is simply copied.
            If "#" = Mid(tp, moook, 1) And "#" = Mid(tp, moook + 1, 1) Then
                ' eddil skips the next two characters, the second "#" and the code letter. For
                ' example, "a##Tb" yields a, then the quoted tree script path, then b. A letter
                ' not in the list is still skipped and inserts nothing.
                eddil = 2
                If "X" = Mid(tp, moook + 2, 1) Then
                    slooch = slooch & Chr(34) & flip_slash(napp_path & "arborcad_ae_scripts\arborcad_102_ztag_ae.scr") & Chr(34)
                End If
                If "Z" = Mid(tp, moook + 2, 1) Then
                    slooch = slooch & Chr(34) & flip_slash(napp_path & "arborcad_ae_scripts\arborcad_102_zoom_ae.scr") & Chr(34)
                End If
                If "Q" = Mid(tp, moook + 2, 1) Then
                    slooch = slooch & Chr(34) & flip_slash(napp_path & "arborcad_ae_scripts\arborcad_102_anim_ae.scr") & Chr(34)
                End If
                If "T" = Mid(tp, moook + 2, 1) Then
                    slooch = slooch & Chr(34) & flip_slash(napp_path & "arborcad_ae_scripts\arborcad_102_tree_ae.scr") & Chr(34)
                End If
                If "L" = Mid(tp, moook + 2, 1) Then
                    slooch = slooch & Chr(34) & flip_slash(napp_path & "arborcad_ae_scripts\arborcad_102_layer_ae.scr") & Chr(34)
                End If
                If "P" = Mid(tp, moook + 2, 1) Then
                    slooch = slooch & Chr(34) & flip_slash(napp_path & "arborcad_ae_log") & Chr(34)
                End If
            Else
                If eddil Then
                    eddil = eddil - 1
                Else
                    If "@" = Mid(tp, moook, 1) Then
                        slooch = slooch & Chr(34)
                    Else
                        slooch = slooch & Mid(tp, moook, 1)
                    End If
                End If
            End If
        Next
        ' The folder must exist before the file is created. CreateDirectory does nothing when the
        ' folder is already there.
        My.Computer.FileSystem.CreateDirectory(get_wibbli(acad_current))
        ' Set to 2 before the write and back to 0 only after it succeeds, so a failed write leaves
        ' 2 for set_current_acad. A failure earlier, in get_dax or while creating the folder,
        ' leaves whatever value was there before.
        error_install_tmenu = 2
        sw = New IO.StreamWriter(IO.File.Open(get_ot(0, 0), IO.FileMode.Create))
        sw.Write(slooch)
        sw.Close()
        error_install_tmenu = 0
        Exit Sub
finali:
End Sub
''' <summary>
''' Saves 16 toolbar images from Form1's small and large image lists as bitmaps into folder cb,
''' which must end with a backslash. The first failure sets error_install_iconz and skips the
''' remaining saves, so some files may already exist. The file names match those kilo deletes.
''' </summary>
Friend Sub install_iconz(ByVal cb As String)
        ' cb is the x or b path name
        Dim stigg As String
        stigg = "ae"
        error_install_iconz = False
        On Error GoTo finali
        ' tp is module-wide scratch text, and this overwrites whatever it held.
        tp = cb
        Form1.iml_16.Images(0).Save(tp & "arborcad_plot_tree_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_16.Images(1).Save(tp & "arborcad_plot_tree_cen_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_16.Images(2).Save(tp & "arborcad_plot_tree_node_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_16.Images(5).Save(tp & "arborcad_undo_tree_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_16.Images(6).Save(tp & "arborcad_set_layer_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_16.Images(7).Save(tp & "arborcad_first_aid_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_32.Images(0).Save(tp & "arborcad_plot_tree_32_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_32.Images(1).Save(tp & "arborcad_plot_tree_cen_32_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_32.Images(2).Save(tp & "arborcad_plot_tree_node_32_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_32.Images(5).Save(tp & "arborcad_undo_tree_32_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_32.Images(6).Save(tp & "arborcad_set_layer_32_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_32.Images(7).Save(tp & "arborcad_first_aid_32_" & stigg & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
        ' The zoom images come from indexes 3 and 4, with the suffix written straight into the
        ' file name. The names match what kilo builds from stigg.
        Form1.iml_16.Images(3).Save(tp & "arborcad_zoom_tree_ae.bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_16.Images(4).Save(tp & "arborcad_zoom_tag_ae.bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_32.Images(3).Save(tp & "arborcad_zoom_tree_32_ae.bmp", Drawing.Imaging.ImageFormat.Bmp)
        Form1.iml_32.Images(4).Save(tp & "arborcad_zoom_tag_32_ae.bmp", Drawing.Imaging.ImageFormat.Bmp)
        Exit Sub
finali:
        error_install_iconz = True
End Sub
''' <summary>
''' Deletes the 16 bitmaps install_iconz writes from folder gp, which must end with a backslash.
''' Resume Next lets a missing file, or any failed delete, pass silently to the next one.
''' </summary>
Friend Sub kilo(ByVal gp As String)
        Dim stigg As String
        stigg = "ae"
        On Error Resume Next
        Kill(gp & "arborcad_plot_tree_" & stigg & ".bmp")
        Kill(gp & "arborcad_plot_tree_cen_" & stigg & ".bmp")
        Kill(gp & "arborcad_plot_tree_node_" & stigg & ".bmp")
        Kill(gp & "arborcad_undo_tree_" & stigg & ".bmp")
        Kill(gp & "arborcad_set_layer_" & stigg & ".bmp")
        Kill(gp & "arborcad_first_aid_" & stigg & ".bmp")
        Kill(gp & "arborcad_zoom_tree_" & stigg & ".bmp")
        Kill(gp & "arborcad_zoom_tag_" & stigg & ".bmp")
        Kill(gp & "arborcad_plot_tree_32_" & stigg & ".bmp")
        Kill(gp & "arborcad_plot_tree_cen_32_" & stigg & ".bmp")
        Kill(gp & "arborcad_plot_tree_node_32_" & stigg & ".bmp")
        Kill(gp & "arborcad_undo_tree_32_" & stigg & ".bmp")
        Kill(gp & "arborcad_set_layer_32_" & stigg & ".bmp")
        Kill(gp & "arborcad_first_aid_32_" & stigg & ".bmp")
        Kill(gp & "arborcad_zoom_tree_32_" & stigg & ".bmp")
        Kill(gp & "arborcad_zoom_tag_32_" & stigg & ".bmp")
End Sub
''' <summary>
''' Rolls back setup for the current row. It deletes the ten menu paths from get_ot (five extensions
''' in both folders) and the bitmaps in the column 1 and column 3 folders. Errors are ignored, so it
''' can run after a partial install.
''' </summary>
Friend Sub remove_installation()
        On Error Resume Next
        Kill(get_ot(3, 0))
        Kill(get_ot(0, 0))
        Kill(get_ot(1, 0))
        Kill(get_ot(2, 0))
        Kill(get_ot(4, 0))
        Kill(get_ot(3, 1))
        Kill(get_ot(0, 1))
        Kill(get_ot(1, 1))
        Kill(get_ot(2, 1))
        Kill(get_ot(4, 1))
        kilo(acad_path_array(1, acad_current))
        kilo(acad_path_array(3, acad_current))
End Sub
''' <summary>
''' Takes the version from the last folder of a path ending in a backslash, or from the whole path
''' when it has no earlier backslash (a folder found on the drive "/"). It scans left to right, so
''' the first year found wins. For example, ...\AutoCAD 2010\ gives "2010" and ...\R14\ gives "R14".
''' Years not listed, and folders with neither a year nor "14", give "Unknown".
''' </summary>
Friend Function get_version_nam(ByVal poop As String) As String
        Dim moook As Short, fromer As Short = 1
        For moook = 1 To Len(poop) - 1
            If Mid(poop, moook, 1) = "\" Then
                fromer = moook + 1
            End If
        Next
        ' At each position the years are tried before "14", so "...2014" returns "2014" rather
        ' than "R14". Near the end, Mid returns a shorter string that matches nothing. Callers
        ' append suffixes, so column 2 may read, for example, "2010 LT" or "Unknown LT".
        For moook = fromer To Len(poop) - 1
            If Mid(poop, moook, 4) = "2000" Then
                Return "2000"
            End If
            If Mid(poop, moook, 4) = "2002" Then
                Return "2002"
            End If
            If Mid(poop, moook, 4) = "2004" Then
                Return "2004"
            End If
            If Mid(poop, moook, 4) = "2005" Then
                Return "2005"
            End If
            If Mid(poop, moook, 4) = "2006" Then
                Return "2006"
            End If
            If Mid(poop, moook, 4) = "2007" Then
                Return "2007"
            End If
            If Mid(poop, moook, 4) = "2008" Then
                Return "2008"
            End If
            If Mid(poop, moook, 4) = "2009" Then
                Return "2009"
            End If
            If Mid(poop, moook, 4) = "2010" Then
                Return "2010"
            End If
            If Mid(poop, moook, 4) = "2011" Then
                Return "2011"
            End If
            If Mid(poop, moook, 4) = "2012" Then
                Return "2012"
            End If
            If Mid(poop, moook, 4) = "2013" Then
                Return "2013"
            End If
            If Mid(poop, moook, 4) = "2014" Then
                Return "2014"
            End If
            If Mid(poop, moook, 2) = "14" Then
                Return "R14"
            End If
        Next
        Return "Unknown"
End Function
''' <summary>
''' Returns the suffix for the current row's label in column 2; for example, "2011" gives ".18".
''' Only bare year labels and "R14" match, so rows with a suffix such as " LT", or "Unknown", give
''' "".
''' </summary>
Friend Function get_acad_ver() As String
        Dim acadver As String
        acadver = ""
        If acad_path_array(2, acad_current) = "R14" Then
            acadver = ".14"
        End If
        If acad_path_array(2, acad_current) = "2000" Then
            acadver = ".15"
        End If
        If acad_path_array(2, acad_current) = "2002" Then
            acadver = ".15"
        End If
        If acad_path_array(2, acad_current) = "2004" Then
            acadver = ".16"
        End If
        If acad_path_array(2, acad_current) = "2005" Then
            acadver = ".16"
        End If
        If acad_path_array(2, acad_current) = "2006" Then
            acadver = ".16"
        End If
        If acad_path_array(2, acad_current) = "2007" Then
            acadver = ".17"
        End If
        If acad_path_array(2, acad_current) = "2008" Then
            acadver = ".17"
        End If
        If acad_path_array(2, acad_current) = "2009" Then
            acadver = ".17"
        End If
        If acad_path_array(2, acad_current) = "2010" Then
            acadver = ".18"
        End If
        If acad_path_array(2, acad_current) = "2011" Then
            acadver = ".18"
        End If
        If acad_path_array(2, acad_current) = "2012" Then
            acadver = ".18"
        End If
        If acad_path_array(2, acad_current) = "2013" Then
            acadver = ".19"
        End If
        If acad_path_array(2, acad_current) = "2014" Then
            acadver = ".19"
        End If
        Return acadver
End Function
''' <summary>
''' GetObject with no path attaches to a running instance and keeps it in acadapp; error_find_object
''' is set when no instance is running.
''' </summary>
Friend Sub find_acad_object()
        error_find_object = False
        On Error GoTo finali
        ' On failure the assignment never happens, so acadapp keeps whatever it held before.
        acadapp = GetObject(, "AutoCAD.Application")
        Exit Sub
finali:
        error_find_object = True
End Sub
''' <summary>
''' Checks only the arborcad_images entry under oapp_path. tp collects one line per missing item,
''' and the dialog appears only when at least one line was added. tp is module-wide scratch text and
''' is overwritten here.
''' </summary>
Friend Sub chk_folders()
        ' just check to make sure the required folders and files are around
        tp = ""
        If Dir(oapp_path & "arborcad_images", FileAttribute.Directory) = "" Then
            tp = tp & nl & "'arborcad_images' folder not found."
        End If
        If tp <> "" Then
            tp = "Critical files or folders are missing which will prevent proper program function and may prevent plotting to AutoCAD LT. Reinstall the program to ensure the correct folders and files are included with the application program." & nl & tp
            tp = tp & nl & nl & "If you continue to use ArborCAD you may experience file access errors."
            MsgBox(tp, vbExclamation, "File or Folder Error")
        End If
End Sub
''' <summary>
''' Installs the generated menu and the icons for the row in acad_current and returns whether the
''' menu step succeeded. A menu failure shows a message and returns False, while an icon failure
''' only warns and still returns True. Any other runtime error reports both flags, deletes every
''' installed file through remove_installation, and returns False.
''' </summary>
Friend Function set_current_acad() As Boolean
        On Error GoTo finali
        ' install_tmenua has its own handler, so its failures reach this function only through
        ' error_install_tmenu, not through finali.
        install_tmenua()
        If error_install_tmenu = 1 Then
            MsgBox("Install failure on copy tree menu. Could not locate file in source folder.", MsgBoxStyle.Critical, "Error")
            Return False
        End If
        If error_install_tmenu = 2 Then
            MsgBox("Install failure on copy tree menu. Found file but could not transfer to target folder.", MsgBoxStyle.Critical, "Error")
            Return False
        End If
        ' Icons go to column 3, the support folder chosen in find_acad, which is the same folder
        ' remove_installation clears.
        install_iconz(acad_path_array(3, acad_current))
        If error_install_iconz Then
            MsgBox("Install failure on copy plot menu icons to AutoCAD support folder." & nl & nl & "The toolbar images may not be visible!", MsgBoxStyle.Critical, "Error")
        End If
        Return True
finali:
        MsgBox("Error in Set_Current_acad" & nl & "TM: " & CStr(error_install_tmenu) & nl & "IC: " & CStr(error_install_iconz), MsgBoxStyle.Critical, "Error")
        remove_installation()
        Return False
End Function
''' <summary>
''' Returns the fixed colour for index cub from a table of entries 1 to 255, each built as red,
''' green and blue. An index of 0, any negative value, or anything above 255 falls through to black.
''' The tests run in order, and the first matching index returns at once.
''' </summary>
Friend Function match_acada_colour(ByVal cub As Short) As Drawing.Color
        If cub = 1 Then Return Drawing.Color.FromArgb(255, 0, 0)
        If cub = 2 Then Return Drawing.Color.FromArgb(255, 255, 0)
        If cub = 3 Then Return Drawing.Color.FromArgb(0, 255, 0)
        If cub = 4 Then Return Drawing.Color.FromArgb(0, 255, 255)
        If cub = 5 Then Return Drawing.Color.FromArgb(0, 0, 255)
        If cub = 6 Then Return Drawing.Color.FromArgb(255, 0, 255)
        If cub = 7 Then Return Drawing.Color.FromArgb(0, 0, 0)
        If cub = 8 Then Return Drawing.Color.FromArgb(85, 85, 85)
        If cub = 9 Then Return Drawing.Color.FromArgb(170, 170, 170)
        If cub = 10 Then Return Drawing.Color.FromArgb(15, 240, 0)
        If cub = 11 Then Return Drawing.Color.FromArgb(31, 248, 8)
        If cub = 12 Then Return Drawing.Color.FromArgb(42, 96, 0)
        If cub = 13 Then Return Drawing.Color.FromArgb(58, 101, 53)
        If cub = 14 Then Return Drawing.Color.FromArgb(72, 0, 0)
        If cub = 15 Then Return Drawing.Color.FromArgb(88, 4, 4)
        If cub = 16 Then Return Drawing.Color.FromArgb(100, 192, 0)
        If cub = 17 Then Return Drawing.Color.FromArgb(116, 194, 98)
        If cub = 18 Then Return Drawing.Color.FromArgb(130, 96, 0)
        If cub = 19 Then Return Drawing.Color.FromArgb(146, 97, 49)
        If cub = 20 Then Return Drawing.Color.FromArgb(15, 244, 0)
        If cub = 21 Then Return Drawing.Color.FromArgb(31, 249, 248)
        If cub = 22 Then Return Drawing.Color.FromArgb(42, 98, 144)
        If cub = 23 Then Return Drawing.Color.FromArgb(58, 102, 133)
        If cub = 24 Then Return Drawing.Color.FromArgb(72, 2, 0)
        If cub = 25 Then Return Drawing.Color.FromArgb(88, 5, 4)
        If cub = 26 Then Return Drawing.Color.FromArgb(100, 193, 48)
        If cub = 27 Then Return Drawing.Color.FromArgb(116, 195, 2)
        If cub = 28 Then Return Drawing.Color.FromArgb(130, 96, 160)
        If cub = 29 Then Return Drawing.Color.FromArgb(146, 97, 129)
        If cub = 30 Then Return Drawing.Color.FromArgb(15, 248, 0)
        If cub = 31 Then Return Drawing.Color.FromArgb(31, 251, 248)
        If cub = 32 Then Return Drawing.Color.FromArgb(42, 101, 48)
        If cub = 33 Then Return Drawing.Color.FromArgb(58, 103, 197)
        If cub = 34 Then Return Drawing.Color.FromArgb(72, 4, 0)
        If cub = 35 Then Return Drawing.Color.FromArgb(88, 6, 4)
        If cub = 36 Then Return Drawing.Color.FromArgb(100, 194, 96)
        If cub = 37 Then Return Drawing.Color.FromArgb(116, 195, 146)
        If cub = 38 Then Return Drawing.Color.FromArgb(130, 97, 48)
        If cub = 39 Then Return Drawing.Color.FromArgb(146, 97, 209)
        If cub = 40 Then Return Drawing.Color.FromArgb(15, 251, 240)
        If cub = 41 Then Return Drawing.Color.FromArgb(31, 253, 248)
        If cub = 42 Then Return Drawing.Color.FromArgb(42, 103, 192)
        If cub = 43 Then Return Drawing.Color.FromArgb(58, 105, 21)
        If cub = 44 Then Return Drawing.Color.FromArgb(72, 6, 0)
        If cub = 45 Then Return Drawing.Color.FromArgb(88, 7, 4)
        If cub = 46 Then Return Drawing.Color.FromArgb(100, 195, 144)
        If cub = 47 Then Return Drawing.Color.FromArgb(116, 196, 50)
        If cub = 48 Then Return Drawing.Color.FromArgb(130, 97, 208)
        If cub = 49 Then Return Drawing.Color.FromArgb(146, 98, 17)
        If cub = 50 Then Return Drawing.Color.FromArgb(15, 255, 240)
        If cub = 51 Then Return Drawing.Color.FromArgb(31, 255, 248)
        If cub = 52 Then Return Drawing.Color.FromArgb(42, 106, 96)
        If cub = 53 Then Return Drawing.Color.FromArgb(58, 106, 101)
        If cub = 54 Then Return Drawing.Color.FromArgb(72, 8, 0)
        If cub = 55 Then Return Drawing.Color.FromArgb(88, 8, 4)
        If cub = 56 Then Return Drawing.Color.FromArgb(100, 196, 192)
        If cub = 57 Then Return Drawing.Color.FromArgb(116, 196, 194)
        If cub = 58 Then Return Drawing.Color.FromArgb(130, 98, 96)
        If cub = 59 Then Return Drawing.Color.FromArgb(146, 98, 97)
        If cub = 60 Then Return Drawing.Color.FromArgb(11, 255, 240)
        If cub = 61 Then Return Drawing.Color.FromArgb(29, 255, 248)
        If cub = 62 Then Return Drawing.Color.FromArgb(39, 202, 96)
        If cub = 63 Then Return Drawing.Color.FromArgb(57, 26, 101)
        If cub = 64 Then Return Drawing.Color.FromArgb(70, 8, 0)
        If cub = 65 Then Return Drawing.Color.FromArgb(87, 8, 4)
        If cub = 66 Then Return Drawing.Color.FromArgb(99, 148, 192)
        If cub = 67 Then Return Drawing.Color.FromArgb(116, 52, 194)
        If cub = 68 Then Return Drawing.Color.FromArgb(129, 210, 96)
        If cub = 69 Then Return Drawing.Color.FromArgb(146, 18, 97)
        If cub = 70 Then Return Drawing.Color.FromArgb(8, 15, 240)
        If cub = 71 Then Return Drawing.Color.FromArgb(27, 255, 248)
        If cub = 72 Then Return Drawing.Color.FromArgb(37, 58, 96)
        If cub = 73 Then Return Drawing.Color.FromArgb(55, 202, 101)
        If cub = 74 Then Return Drawing.Color.FromArgb(68, 8, 0)
        If cub = 75 Then Return Drawing.Color.FromArgb(86, 8, 4)
        If cub = 76 Then Return Drawing.Color.FromArgb(98, 100, 192)
        If cub = 77 Then Return Drawing.Color.FromArgb(115, 148, 194)
        If cub = 78 Then Return Drawing.Color.FromArgb(129, 50, 96)
        If cub = 79 Then Return Drawing.Color.FromArgb(145, 210, 97)
        If cub = 80 Then Return Drawing.Color.FromArgb(4, 15, 240)
        If cub = 81 Then Return Drawing.Color.FromArgb(25, 255, 248)
        If cub = 82 Then Return Drawing.Color.FromArgb(34, 154, 96)
        If cub = 83 Then Return Drawing.Color.FromArgb(54, 138, 101)
        If cub = 84 Then Return Drawing.Color.FromArgb(66, 8, 0)
        If cub = 85 Then Return Drawing.Color.FromArgb(85, 8, 4)
        If cub = 86 Then Return Drawing.Color.FromArgb(97, 52, 192)
        If cub = 87 Then Return Drawing.Color.FromArgb(115, 4, 194)
        If cub = 88 Then Return Drawing.Color.FromArgb(128, 162, 96)
        If cub = 89 Then Return Drawing.Color.FromArgb(145, 130, 97)
        If cub = 90 Then Return Drawing.Color.FromArgb(0, 15, 240)
        If cub = 91 Then Return Drawing.Color.FromArgb(24, 15, 248)
        If cub = 92 Then Return Drawing.Color.FromArgb(32, 10, 96)
        If cub = 93 Then Return Drawing.Color.FromArgb(53, 58, 101)
        If cub = 94 Then Return Drawing.Color.FromArgb(64, 8, 0)
        If cub = 95 Then Return Drawing.Color.FromArgb(84, 8, 4)
        If cub = 96 Then Return Drawing.Color.FromArgb(96, 4, 192)
        If cub = 97 Then Return Drawing.Color.FromArgb(114, 100, 194)
        If cub = 98 Then Return Drawing.Color.FromArgb(128, 2, 96)
        If cub = 99 Then Return Drawing.Color.FromArgb(145, 50, 97)
        If cub = 100 Then Return Drawing.Color.FromArgb(0, 0, 255)
        If cub = 101 Then Return Drawing.Color.FromArgb(1, 128, 255)
        If cub = 102 Then Return Drawing.Color.FromArgb(2, 0, 166)
        If cub = 103 Then Return Drawing.Color.FromArgb(3, 83, 166)
        If cub = 104 Then Return Drawing.Color.FromArgb(4, 0, 128)
        If cub = 105 Then Return Drawing.Color.FromArgb(5, 64, 128)
        If cub = 106 Then Return Drawing.Color.FromArgb(6, 0, 76)
        If cub = 107 Then Return Drawing.Color.FromArgb(7, 38, 76)
        If cub = 108 Then Return Drawing.Color.FromArgb(8, 0, 38)
        If cub = 109 Then Return Drawing.Color.FromArgb(9, 19, 38)
        If cub = 110 Then Return Drawing.Color.FromArgb(16, 0, 255)
        If cub = 111 Then Return Drawing.Color.FromArgb(17, 128, 255)
        If cub = 112 Then Return Drawing.Color.FromArgb(18, 0, 166)
        If cub = 113 Then Return Drawing.Color.FromArgb(19, 83, 166)
        If cub = 114 Then Return Drawing.Color.FromArgb(20, 0, 128)
        If cub = 115 Then Return Drawing.Color.FromArgb(21, 64, 128)
        If cub = 116 Then Return Drawing.Color.FromArgb(22, 0, 76)
        If cub = 117 Then Return Drawing.Color.FromArgb(23, 38, 76)
        If cub = 118 Then Return Drawing.Color.FromArgb(24, 0, 38)
        If cub = 119 Then Return Drawing.Color.FromArgb(25, 19, 38)
        If cub = 120 Then Return Drawing.Color.FromArgb(32, 0, 255)
        If cub = 121 Then Return Drawing.Color.FromArgb(33, 128, 255)
        If cub = 122 Then Return Drawing.Color.FromArgb(34, 0, 166)
        If cub = 123 Then Return Drawing.Color.FromArgb(35, 83, 166)
        If cub = 124 Then Return Drawing.Color.FromArgb(36, 0, 128)
        If cub = 125 Then Return Drawing.Color.FromArgb(37, 64, 128)
        If cub = 126 Then Return Drawing.Color.FromArgb(38, 0, 76)
        If cub = 127 Then Return Drawing.Color.FromArgb(39, 38, 76)
        If cub = 128 Then Return Drawing.Color.FromArgb(40, 0, 38)
        If cub = 129 Then Return Drawing.Color.FromArgb(41, 19, 38)
        If cub = 130 Then Return Drawing.Color.FromArgb(48, 0, 255)
        If cub = 131 Then Return Drawing.Color.FromArgb(49, 128, 255)
        If cub = 132 Then Return Drawing.Color.FromArgb(50, 0, 166)
        If cub = 133 Then Return Drawing.Color.FromArgb(51, 83, 166)
        If cub = 134 Then Return Drawing.Color.FromArgb(52, 0, 128)
        If cub = 135 Then Return Drawing.Color.FromArgb(53, 64, 128)
        If cub = 136 Then Return Drawing.Color.FromArgb(54, 0, 76)
        If cub = 137 Then Return Drawing.Color.FromArgb(55, 38, 76)
        If cub = 138 Then Return Drawing.Color.FromArgb(56, 0, 38)
        If cub = 139 Then Return Drawing.Color.FromArgb(57, 19, 38)
        If cub = 140 Then Return Drawing.Color.FromArgb(64, 0, 191)
        If cub = 141 Then Return Drawing.Color.FromArgb(65, 128, 223)
        If cub = 142 Then Return Drawing.Color.FromArgb(66, 0, 124)
        If cub = 143 Then Return Drawing.Color.FromArgb(67, 83, 145)
        If cub = 144 Then Return Drawing.Color.FromArgb(68, 0, 96)
        If cub = 145 Then Return Drawing.Color.FromArgb(69, 64, 112)
        If cub = 146 Then Return Drawing.Color.FromArgb(70, 0, 57)
        If cub = 147 Then Return Drawing.Color.FromArgb(71, 38, 67)
        If cub = 148 Then Return Drawing.Color.FromArgb(72, 0, 29)
        If cub = 149 Then Return Drawing.Color.FromArgb(73, 19, 33)
        If cub = 150 Then Return Drawing.Color.FromArgb(80, 0, 128)
        If cub = 151 Then Return Drawing.Color.FromArgb(81, 128, 191)
        If cub = 152 Then Return Drawing.Color.FromArgb(82, 0, 83)
        If cub = 153 Then Return Drawing.Color.FromArgb(83, 83, 124)
        If cub = 154 Then Return Drawing.Color.FromArgb(84, 0, 64)
        If cub = 155 Then Return Drawing.Color.FromArgb(85, 64, 96)
        If cub = 156 Then Return Drawing.Color.FromArgb(86, 0, 38)
        If cub = 157 Then Return Drawing.Color.FromArgb(87, 38, 57)
        If cub = 158 Then Return Drawing.Color.FromArgb(88, 0, 19)
        If cub = 159 Then Return Drawing.Color.FromArgb(89, 19, 29)
        If cub = 160 Then Return Drawing.Color.FromArgb(96, 0, 64)
        If cub = 161 Then Return Drawing.Color.FromArgb(97, 128, 159)
        If cub = 162 Then Return Drawing.Color.FromArgb(98, 0, 41)
        If cub = 163 Then Return Drawing.Color.FromArgb(99, 83, 104)
        If cub = 164 Then Return Drawing.Color.FromArgb(100, 0, 32)
        If cub = 165 Then Return Drawing.Color.FromArgb(101, 64, 80)
        If cub = 166 Then Return Drawing.Color.FromArgb(102, 0, 19)
        If cub = 167 Then Return Drawing.Color.FromArgb(103, 38, 48)
        If cub = 168 Then Return Drawing.Color.FromArgb(104, 0, 10)
        If cub = 169 Then Return Drawing.Color.FromArgb(105, 19, 24)
        If cub = 170 Then Return Drawing.Color.FromArgb(112, 0, 0)
        If cub = 171 Then Return Drawing.Color.FromArgb(113, 128, 128)
        If cub = 172 Then Return Drawing.Color.FromArgb(114, 0, 0)
        If cub = 173 Then Return Drawing.Color.FromArgb(115, 83, 83)
        If cub = 174 Then Return Drawing.Color.FromArgb(116, 0, 0)
        If cub = 175 Then Return Drawing.Color.FromArgb(117, 64, 64)
        If cub = 176 Then Return Drawing.Color.FromArgb(118, 0, 0)
        If cub = 177 Then Return Drawing.Color.FromArgb(119, 38, 38)
        If cub = 178 Then Return Drawing.Color.FromArgb(120, 0, 0)
        If cub = 179 Then Return Drawing.Color.FromArgb(121, 19, 19)
        If cub = 180 Then Return Drawing.Color.FromArgb(128, 64, 0)
        If cub = 181 Then Return Drawing.Color.FromArgb(129, 159, 128)
        If cub = 182 Then Return Drawing.Color.FromArgb(130, 41, 0)
        If cub = 183 Then Return Drawing.Color.FromArgb(131, 104, 83)
        If cub = 184 Then Return Drawing.Color.FromArgb(132, 32, 0)
        If cub = 185 Then Return Drawing.Color.FromArgb(133, 80, 64)
        If cub = 186 Then Return Drawing.Color.FromArgb(134, 19, 0)
        If cub = 187 Then Return Drawing.Color.FromArgb(135, 48, 38)
        If cub = 188 Then Return Drawing.Color.FromArgb(136, 10, 0)
        If cub = 189 Then Return Drawing.Color.FromArgb(137, 24, 19)
        If cub = 190 Then Return Drawing.Color.FromArgb(144, 128, 0)
        If cub = 191 Then Return Drawing.Color.FromArgb(145, 191, 128)
        If cub = 192 Then Return Drawing.Color.FromArgb(146, 83, 0)
        If cub = 193 Then Return Drawing.Color.FromArgb(147, 124, 83)
        If cub = 194 Then Return Drawing.Color.FromArgb(148, 64, 0)
        If cub = 195 Then Return Drawing.Color.FromArgb(149, 96, 64)
        If cub = 196 Then Return Drawing.Color.FromArgb(150, 38, 0)
        If cub = 197 Then Return Drawing.Color.FromArgb(151, 57, 38)
        If cub = 198 Then Return Drawing.Color.FromArgb(152, 19, 0)
        If cub = 199 Then Return Drawing.Color.FromArgb(153, 29, 19)
        If cub = 200 Then Return Drawing.Color.FromArgb(0, 191, 0)
        If cub = 201 Then Return Drawing.Color.FromArgb(1, 223, 128)
        If cub = 202 Then Return Drawing.Color.FromArgb(2, 124, 0)
        If cub = 203 Then Return Drawing.Color.FromArgb(3, 145, 83)
        If cub = 204 Then Return Drawing.Color.FromArgb(4, 96, 0)
        If cub = 205 Then Return Drawing.Color.FromArgb(5, 112, 64)
        If cub = 206 Then Return Drawing.Color.FromArgb(6, 57, 0)
        If cub = 207 Then Return Drawing.Color.FromArgb(7, 67, 38)
        If cub = 208 Then Return Drawing.Color.FromArgb(8, 29, 0)
        If cub = 209 Then Return Drawing.Color.FromArgb(9, 33, 19)
        If cub = 210 Then Return Drawing.Color.FromArgb(16, 255, 0)
        If cub = 211 Then Return Drawing.Color.FromArgb(17, 255, 128)
        If cub = 212 Then Return Drawing.Color.FromArgb(18, 166, 0)
        If cub = 213 Then Return Drawing.Color.FromArgb(19, 166, 83)
        If cub = 214 Then Return Drawing.Color.FromArgb(20, 128, 0)
        If cub = 215 Then Return Drawing.Color.FromArgb(21, 128, 64)
        If cub = 216 Then Return Drawing.Color.FromArgb(22, 76, 0)
        If cub = 217 Then Return Drawing.Color.FromArgb(23, 76, 38)
        If cub = 218 Then Return Drawing.Color.FromArgb(24, 38, 0)
        If cub = 219 Then Return Drawing.Color.FromArgb(25, 38, 19)
        If cub = 220 Then Return Drawing.Color.FromArgb(32, 255, 0)
        If cub = 221 Then Return Drawing.Color.FromArgb(33, 255, 128)
        If cub = 222 Then Return Drawing.Color.FromArgb(34, 166, 0)
        If cub = 223 Then Return Drawing.Color.FromArgb(35, 166, 83)
        If cub = 224 Then Return Drawing.Color.FromArgb(36, 128, 0)
        If cub = 225 Then Return Drawing.Color.FromArgb(37, 128, 64)
        If cub = 226 Then Return Drawing.Color.FromArgb(38, 76, 0)
        If cub = 227 Then Return Drawing.Color.FromArgb(39, 76, 38)
        If cub = 228 Then Return Drawing.Color.FromArgb(40, 38, 0)
        If cub = 229 Then Return Drawing.Color.FromArgb(41, 38, 19)
        If cub = 230 Then Return Drawing.Color.FromArgb(48, 255, 0)
        If cub = 231 Then Return Drawing.Color.FromArgb(49, 255, 128)
        If cub = 232 Then Return Drawing.Color.FromArgb(50, 166, 0)
        If cub = 233 Then Return Drawing.Color.FromArgb(51, 166, 83)
        If cub = 234 Then Return Drawing.Color.FromArgb(52, 128, 0)
        If cub = 235 Then Return Drawing.Color.FromArgb(53, 128, 64)
        If cub = 236 Then Return Drawing.Color.FromArgb(54, 76, 0)
        If cub = 237 Then Return Drawing.Color.FromArgb(55, 76, 38)
        If cub = 238 Then Return Drawing.Color.FromArgb(56, 38, 0)
        If cub = 239 Then Return Drawing.Color.FromArgb(57, 38, 19)
        If cub = 240 Then Return Drawing.Color.FromArgb(64, 255, 0)
        If cub = 241 Then Return Drawing.Color.FromArgb(65, 255, 128)
        If cub = 242 Then Return Drawing.Color.FromArgb(66, 166, 0)
        If cub = 243 Then Return Drawing.Color.FromArgb(67, 166, 83)
        If cub = 244 Then Return Drawing.Color.FromArgb(68, 128, 0)
        If cub = 245 Then Return Drawing.Color.FromArgb(69, 128, 64)
        If cub = 246 Then Return Drawing.Color.FromArgb(70, 76, 0)
        If cub = 247 Then Return Drawing.Color.FromArgb(71, 76, 38)
        If cub = 248 Then Return Drawing.Color.FromArgb(72, 38, 0)
        If cub = 249 Then Return Drawing.Color.FromArgb(73, 38, 19)
        If cub = 250 Then Return Drawing.Color.FromArgb(80, 84, 84)
        If cub = 251 Then Return Drawing.Color.FromArgb(81, 118, 118)
        If cub = 252 Then Return Drawing.Color.FromArgb(82, 152, 152)
        If cub = 253 Then Return Drawing.Color.FromArgb(83, 187, 187)
        If cub = 254 Then Return Drawing.Color.FromArgb(84, 221, 221)
        If cub = 255 Then Return Drawing.Color.FromArgb(85, 255, 255)
        ' This is the shared result for any index outside the table. Entry 7 gives the same
        ' colour, so a black result alone does not show that cub was out of range.
        Return Drawing.Color.Black
End Function
End Module
