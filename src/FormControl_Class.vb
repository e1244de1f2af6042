Imports System.Math
Imports System.Windows.Forms
''' <summary>
''' Keeps a list of registered form controls. On each change of form state, it enables or disables
''' every control according to its per-state flags, recolours its background and updates a status
''' label to name the mode.
''' </summary>
Public Class FormControl_class

    ''' <summary>
    ''' Passed to WriteToErrorLog as the module name from every Catch block of this class.
    ''' </summary>
    Private msModuleName As String = "FormControl_class"


    ' this class will hold the type of control and another control.
    Structure Control_Sctruc
        Dim MyControl As Object ' the control that we will be manipulating to disable and enable
        ''' <summary>
        ''' Snapshot made by CopyControlToOriginal when the control is added. The Editing branch
        ''' reads its DropDownStyle to undo the Simple style that Reading mode forces on a ComboBox.
        ''' </summary>
        Dim MyOriginalControl As Object ' the control that will remain stable.
        ''' <summary>
        ''' When False, the control keeps its own BackColor in every state.
        ''' </summary>
        Dim ChangeBackColor As Boolean
        Dim EnabledReadingMode As Boolean ' which state to disable the controls
        Dim EnabledEditMode As Boolean ' which state to enable the controls
        Dim EnabledLockedMode As Boolean
        Dim EnabledDisabledMode As Boolean

    End Structure

    Private moListOfControls As List(Of Control_Sctruc) ' this holds the list of controls.

    ''' <summary>
    ''' Held as Object and accessed late bound, so any object with writable Text and ForeColor
    ''' works. A missing member raises at runtime and is logged.
    ''' </summary>
    Dim moStatusLabel As Object = Nothing
    Dim moStateOfForm As StateOfForm_e

    Enum StateOfForm_e
        Reading = 0
        Editing = 1
        Locked = 3
        Disabled = 4
    End Enum

    ''' <summary>
    ''' Stores the state and applies it to all registered controls at once, with the same effect as
    ''' assigning the StateOfForm property.
    ''' </summary>
    Public Sub SetStateOfForm(ByVal MyState As StateOfForm_e)
        Try
            moStateOfForm = MyState
            SetStateOfControlsOnTheForm()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetStateOfForm", ex.Message, Erl)

        End Try
    End Sub

    Public Property StateOfForm() As StateOfForm_e
        Get

            Return moStateOfForm

        End Get
        Set(ByVal value As StateOfForm_e)
            moStateOfForm = value
            SetStateOfControlsOnTheForm()
        End Set
    End Property
   
    ''' <summary>
    ''' Starts in Reading, but nothing is applied to controls until a state is set. Controls added
    ''' later keep their current look until SetStateOfForm is called or StateOfForm is assigned.
    ''' </summary>
    Public Sub New(ByRef StatusLabel As Object)
        'add the status bar in the constructor'
        Try
            moStatusLabel = StatusLabel
            moStateOfForm = StateOfForm_e.Reading
            moListOfControls = New List(Of Control_Sctruc)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "New", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' By default a control is enabled in Reading, Editing and Locked, and disabled only in
    ''' Disabled mode. Registering does not apply the current state to the new control.
    ''' </summary>
    Public Sub Add_Control(ByRef oControl As Object, Optional ByVal EnabledIn_ReadingMode As Boolean = True, Optional ByVal EnabledIn_EditMode As Boolean = True, Optional ByVal EnabledIn_LockedMode As Boolean = True, Optional ByVal EnabledIn_DisabledMode As Boolean = False, Optional ByVal ChangeBackColor As Boolean = True)
        Try
            Dim myControlStruc As New Control_Sctruc
            myControlStruc.MyControl = oControl
            myControlStruc.ChangeBackColor = ChangeBackColor
            myControlStruc.EnabledDisabledMode = EnabledIn_DisabledMode
            myControlStruc.EnabledLockedMode = EnabledIn_LockedMode
            myControlStruc.EnabledReadingMode = EnabledIn_ReadingMode
            myControlStruc.EnabledEditMode = EnabledIn_EditMode
            ' Taken at registration, so it records the control's DropDownStyle and items as they
            ' are now, before Reading mode changes them.
            CopyControlToOriginal(myControlStruc.MyControl, myControlStruc.MyOriginalControl)
            moListOfControls.Add(myControlStruc)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Add_Control", ex.Message, Erl)

        End Try
    End Sub

    Private Sub CopyControlToOriginal(ByRef ObjectToCopy As Object, ByRef ObjectToHoldAsOriginal As Object)

        Try
            ' For a type other than the five listed, this plain Object stays in place. The
            ' late-bound Name assignment below then throws and is logged, and the structure keeps
            ' this placeholder.
            ObjectToHoldAsOriginal = New Object
            Dim strObjectType As String = ObjectToCopy.GetType.ToString
            If strObjectType = "System.Windows.Forms.ComboBox" Then ObjectToHoldAsOriginal = New ComboBox
            If strObjectType = "System.Windows.Forms.TextBox" Then ObjectToHoldAsOriginal = New TextBox
            If strObjectType = "System.Windows.Forms.ToolStripButton" Then ObjectToHoldAsOriginal = New ToolStripButton
            If strObjectType = "System.Windows.Forms.ListView" Then ObjectToHoldAsOriginal = New ListView
            If strObjectType = "System.Windows.Forms.Label" Then ObjectToHoldAsOriginal = New Label

            ' Late bound: these members are resolved at runtime on both objects.
            ObjectToHoldAsOriginal.Name = ObjectToCopy.Name
            ObjectToHoldAsOriginal.Text = ObjectToCopy.Text
            ObjectToHoldAsOriginal.Tag = ObjectToCopy.Tag
            ObjectToHoldAsOriginal.BackColor = ObjectToCopy.BackColor
            ObjectToHoldAsOriginal.ForeColor = ObjectToCopy.ForeColor

            If strObjectType = "System.Windows.Forms.ComboBox" Then
                ObjectToHoldAsOriginal.DropDownStyle = ObjectToCopy.DropDownStyle
                ' Cleared before copying so the snapshot holds exactly the source's items at this
                ' moment.
                ObjectToHoldAsOriginal.Items.Clear()
                For Each item In ObjectToCopy.Items
                    ObjectToHoldAsOriginal.Items.Add(item)
                Next
            End If


        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CopyControlToOriginal", ex.Message, Erl)

        End Try
    End Sub
    
    Private Sub SetStateOfControlsOnTheForm()
        Try

            ' With an empty list the loop never runs, and the status label text and colour are
            ' left unchanged.
            For Each myControlStructure As Control_Sctruc In moListOfControls

                ' Example: a control added with the defaults and ChangeBackColor True becomes
                ' Enabled True with a LightPink background in Locked, and Enabled False with a
                ' LightGray background in Disabled.
                Select Case moStateOfForm
                    Case FormControl_class.StateOfForm_e.Disabled

                        ' The label is rewritten with the same values on every pass of the loop,
                        ' so it ends up showing the text and colour of the current state.
                        moStatusLabel.Text = "Disabled Mode"
                        moStatusLabel.forecolor = Color.Gray
                        myControlStructure.MyControl.Enabled = myControlStructure.EnabledDisabledMode
                        If myControlStructure.ChangeBackColor Then myControlStructure.MyControl.BackColor = Color.LightGray


                    Case FormControl_class.StateOfForm_e.Editing

                        moStatusLabel.Text = "Editing Mode"  ' the status strip label
                        moStatusLabel.forecolor = Color.Black

                        myControlStructure.MyControl.Enabled = myControlStructure.EnabledEditMode
                        If myControlStructure.ChangeBackColor Then myControlStructure.MyControl.BackColor = SystemColors.Window ' set the BackColor to white
                        ' TypeName gives the short class name, so only an exact ComboBox matches.
                        ' This restores the DropDownStyle captured at registration after Reading
                        ' mode set it to Simple.
                        If TypeName(myControlStructure.MyControl) = "ComboBox" Then myControlStructure.MyControl.DropDownStyle = myControlStructure.MyOriginalControl.DropDownStyle


                    Case FormControl_class.StateOfForm_e.Locked
                        moStatusLabel.Text = "Locked Mode"
                        moStatusLabel.forecolor = Color.Red
                        myControlStructure.MyControl.Enabled = myControlStructure.EnabledLockedMode
                        If myControlStructure.ChangeBackColor Then myControlStructure.MyControl.BackColor = Color.LightPink

                    Case FormControl_class.StateOfForm_e.Reading
                        moStatusLabel.Text = "Reading Mode"
                        moStatusLabel.forecolor = Color.DarkOrange
                        myControlStructure.MyControl.Enabled = myControlStructure.EnabledReadingMode
                        If myControlStructure.ChangeBackColor Then myControlStructure.MyControl.BackColor = Color.LightYellow
                        ' Forces the Simple style while reading; the Editing branch reverts it
                        ' from the snapshot.
                        If TypeName(myControlStructure.MyControl) = "ComboBox" Then myControlStructure.MyControl.DropDownStyle = ComboBoxStyle.Simple
                End Select

            Next


        Catch ex As Exception
            ' An exception stops the loop, so controls after the failing one keep their previous
            ' state.
            WriteToErrorLog(msModuleName, "SetStateOfControlsOnTheForm", ex.Message, Erl)

        End Try

    End Sub
End Class
