' Stand-in for the VB6 compatibility library's DriveListBox, DirListBox and FileListBox
' (Microsoft.VisualBasic.Compatibility.VB6), which can't be had on this machine. Each lists the
' real drives, folders and files with the members that Wscnt calls.
Imports System.ComponentModel
Imports System.IO

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>The mounted drives (roots); Drive is the chosen one.</summary>
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            Items.AddRange(Environment.GetLogicalDrives())
            Drive = Directory.GetCurrentDirectory()
        End Sub

        ''' <summary>Setting a path chooses the drive that holds it.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Drive As String
            Get
                ' Gives the root path as listed (such as "C:\"), whereas the compatibility
                ' DriveListBox gives the drive letter with its volume label, as "c: [label]".
                Return CStr(SelectedItem)
            End Get
            Set(value As String)
                Dim best = -1
                For i = 0 To Items.Count - 1
                    Dim d = CStr(Items(i))
                    If value.StartsWith(d, StringComparison.OrdinalIgnoreCase) AndAlso (best < 0 OrElse d.Length > CStr(Items(best)).Length) Then best = i
                Next
                If best >= 0 AndAlso best <> SelectedIndex Then SelectedIndex = best
            End Set
        End Property
    End Class

    ''' <summary>The folders from the root down to Path, then the folders inside Path.
    ''' Choosing a row makes it the Path and raises Change.</summary>
    Public Class DirListBox
        Inherits ListBox

        Private ReadOnly paths As New List(Of String)
        Private current As String
        Private filling As Boolean

        Public Event Change As EventHandler

        Public Sub New()
            IntegralHeight = False
            Path = Directory.GetCurrentDirectory()
        End Sub

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Path As String
            Get
                Return current
            End Get
            Set(value As String)
                Dim full = IO.Path.GetFullPath(value)
                If Not Directory.Exists(full) Then Throw New DirectoryNotFoundException(value)
                If full.Length > IO.Path.GetPathRoot(full).Length Then full = full.TrimEnd(IO.Path.DirectorySeparatorChar)
                Dim changed = current <> full
                current = full
                Fill()
                If changed Then RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Public Overrides Sub Refresh()
            Fill()
            MyBase.Refresh()
        End Sub

        Private Sub Fill()
            filling = True
            BeginUpdate()
            Items.Clear()
            paths.Clear()
            Dim chain As New List(Of String)
            Dim d = New DirectoryInfo(current)
            While d IsNot Nothing
                chain.Insert(0, d.FullName)
                d = d.Parent
            End While
            For i = 0 To chain.Count - 1
                Dim name = IO.Path.GetFileName(chain(i).TrimEnd(IO.Path.DirectorySeparatorChar))
                If name = "" Then name = chain(i)
                paths.Add(chain(i))
                Items.Add(New String(" "c, 2 * i) & name)
            Next
            Dim sel = Items.Count - 1
            Try
                Dim subs = Directory.GetDirectories(current)
                Array.Sort(subs, StringComparer.OrdinalIgnoreCase)
                For Each s In subs
                    paths.Add(s)
                    Items.Add(New String(" "c, 2 * chain.Count) & IO.Path.GetFileName(s))
                Next
            Catch ex As UnauthorizedAccessException
            End Try
            SelectedIndex = sel
            EndUpdate()
            filling = False
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If filling Then Return
            ' Choosing a row here moves Path and raises Change at once, whereas the compatibility
            ' DirListBox changes Path only when a row is double-clicked.
            If SelectedIndex >= 0 AndAlso paths(SelectedIndex) <> current Then
                Try
                    Path = paths(SelectedIndex)
                Catch ex As IOException
                    Fill()
                End Try
            End If
            MyBase.OnSelectedIndexChanged(e)
        End Sub
    End Class

    ''' <summary>The files of Path that fit Pattern (wildcards, several joined by ";").</summary>
    Public Class FileListBox
        Inherits ListBox

        Private current As String = Directory.GetCurrentDirectory()
        Private patterns As String = "*.*"

        Public Sub New()
            IntegralHeight = False
            Fill()
        End Sub

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Path As String
            Get
                Return current
            End Get
            Set(value As String)
                ' The folder is not checked here: a missing one just leaves the list empty,
                ' whereas the compatibility FileListBox raises an error.
                current = value
                Fill()
            End Set
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Pattern As String
            Get
                Return patterns
            End Get
            Set(value As String)
                patterns = value
                Fill()
            End Set
        End Property

        ''' <summary>The chosen file's name, without its folder.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property FileName As String
            Get
                Return CStr(SelectedItem)
            End Get
        End Property

        Public Overrides Sub Refresh()
            Fill()
            MyBase.Refresh()
        End Sub

        Private Sub Fill()
            Dim names As New SortedSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Try
                For Each p In patterns.Split(";"c)
                    If p.Trim() = "" Then Continue For
                    ' Hidden and system files are listed too, since no attribute filter is
                    ' applied, whereas the compatibility FileListBox leaves them out by default.
                    For Each f In Directory.GetFiles(current, p.Trim())
                        names.Add(IO.Path.GetFileName(f))
                    Next
                Next
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException
            End Try
            BeginUpdate()
            Items.Clear()
            For Each n In names
                Items.Add(n)
            Next
            EndUpdate()
        End Sub
    End Class

End Namespace
