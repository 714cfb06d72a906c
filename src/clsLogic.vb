Public Class clsLogic

    ''' <summary>
    ''' Runs every block in turn against the same input. The blocks are separate Ifs, not ElseIf, so
    ''' input holding both "!Search" and "!URL " opens both, one after the other.
    ''' </summary>
    Public Shared Sub Reply()
        'Declare the variables
        Dim firstVar As String
        Dim strNumber As String

        'Hold the value from 'txtInput' textbox on the GUI
        Dim Input1 As String
        'Hold the number value from frmInput to increase
        Dim value1 As Integer
        Dim value2 As String
        Dim value3 As String

        'I prefer this method vs at design time
        Input1 = frmInput.txtInput.Text
        ' The Facebook case counts up from this value instead of from 0. ProgressBar.Value throws
        ' ArgumentOutOfRangeException when set above Maximum, so its ten steps stay in range only
        ' while frmInput.value is 0.
        value1 = frmInput.value
        value2 = frmInput.PFX64
        value3 = frmInput.Drive

        'Carried over from before, these are variables
        'There are a set of variables here for stepping over that will be carried about
        Dim YesPF As String = frmInput.XP
        Dim PFxp As String = frmInput.PFXP
        Dim YesPFXP As String = frmInput.WXP

        'These are all common reply format for this one

        'First set the max number to expect to the progress bar
        'We can add something in else where when one is trying to load a ProgBar on a menu to make it perfectly smooth
        frmInput.ProgressBar1.Minimum = 0
        ' Every case below takes exactly ten steps, so a finished case leaves the bar at 10.
        ' Adding a step to any case needs a larger Maximum.
        frmInput.ProgressBar1.Maximum = 10
        'Set the progress bar to zero after reply has been done
        frmInput.ProgressBar1.Value = 0

        'Start the first browser case
        If Input1 = "Facebook" Or Input1 = "facebook" Or Input1 = "facebook.com" Or Input1 = "Facebook.com" Or Input1 = "www.facebook.com" Or Input1 = "www.Facebook.com" Or Input1 = "http://Facebook.com" Or Input1 = "http://facebook.com" Then
            'Progress bar increasing
            value1 = value1 + 1
            ' Only the spellings listed in the If above reach this point. Under the default binary
            ' comparison, other casings such as "FACEBOOK" match nothing here or below.
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            frmInput.ListBoxShow.Items.Add(vbCr & "Let me get your browser going.")
            ' Setting TopIndex to the last index scrolls the list so the newest line stays
            ' visible.
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            System.Diagnostics.Process.Start("http://www.facebook.com")
            'Finilize the progress bar to the max
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add(vbCr & "Facebook should be open. :)")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        value1 = 0
        ' This reset runs after every block, matched or not, so each later case starts from 0
        ' whatever the case before it reached.
        frmInput.ProgressBar1.Value = value1

        'Start the second browser case
        If Input1 = "Google" Or Input1 = "google" Or Input1 = "Google.com" Or Input1 = "google.com" Or Input1 = "www.google.com" Or Input1 = "www.Google.com" Or Input1 = "http://Google.com" Or Input1 = "http://google.com" Then
            'Progress bar increasing
            value1 = 0
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            frmInput.ListBoxShow.Items.Add(vbCr & "Let me get your browser going.")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            System.Diagnostics.Process.Start("http://www.google.com")
            'Finilize the progress bar to the max
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add(vbCr & "Google should be open. :)")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        value1 = 0
        frmInput.ProgressBar1.Value = value1

        'Start the third browser case
        If Input1 = "News CNN" Or Input1 = "news CNN" Or Input1 = "NEWS cnn" Or Input1 = "news cnn" Then
            'Progress bar increasing
            value1 = 0
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            frmInput.ListBoxShow.Items.Add("Opening CNN NEWS.")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            System.Diagnostics.Process.Start("http://www.CNN.com")
            'Finilize the progress bar to the max
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add("http://www.CNN.com Should be open")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        value1 = 0
        frmInput.ProgressBar1.Value = value1

        'Start the Fourth browser case
        If Input1 = "News FOXNEWS" Or Input1 = "news FoxNews" Or Input1 = "NEWS FOXNEWS" Or Input1 = "news foxnews" Or Input1 = "News foxnews" Or Input1 = "News FoxNews" Then
            'Progress bar increasing
            value1 = 0
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            frmInput.ListBoxShow.Items.Add("Opening FOX NEWS.")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            System.Diagnostics.Process.Start("http://www.foxnews.com")
            'Finilize the progress bar to the max
            value1 = value1 + 1
            frmInput.ProgressBar1.Value = value1
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add("http://www.foxnews.com should be open")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        value1 = 0
        frmInput.ProgressBar1.Value = value1

        'Here we go with searching (Finaly)
        If Input1.Contains("!Search") = True Or Input1.Contains("!search") = True Then
            'Here we will get the search to work. So far so good
            Dim Search As String
            Dim url As String
            ' Contains matches anywhere in the input, so "find !Search cats" also enters this
            ' block. The text before the command stays in front of the URL after the Replace.
            Search = ("!Search")
            url = ("https://www.google.com/search?q=")
            Try

                strNumber = Replace(Input1, Search, url, 1, -1)
                'Add this option in, thus if excessed but is not correct case from the object
                If strNumber.Contains("!search") = True Then
                    ' The Replace above is case-sensitive, so a lowercase "!search" survives it
                    ' and is replaced here instead.
                    Dim search2 As String
                    search2 = ("!search")
                    strNumber = Replace(strNumber, search2, url, 1, -1)
                End If

                'We are setting the progress bar for it's use
                value1 = 0
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                frmInput.ListBoxShow.Items.Add(vbCr & "Let me get your browser going.")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                ' On .NET Framework, Process.Start with a single string goes through the shell, so
                ' a URL opens in the default browser. Text the shell cannot open throws.
                System.Diagnostics.Process.Start(strNumber)

                'We are now going to pass a resulting back to the user in the listbox
                frmInput.ListBoxShow.Items.Add(vbCr & "Your Search Should Be Open.")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1

            Catch
                ' Any exception inside the Try ends here, including Process.Start having nothing
                ' to open the text with. The bar keeps the step it reached until the reset that
                ' follows.
                MessageBox.Show("Somethings wrong with the database")
            End Try
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        value1 = 0
        frmInput.ProgressBar1.Value = value1

        'Start the URL retrieving
        If Input1.Contains("!URL ") = True Or Input1.Contains("!url") = True Then
            'Here we will get the URL to work
            Dim Search As String
            Dim url As String
            ' The If above also accepts "!url" with no space, but only "!URL " and "!url " with
            ' the space are replaced. Input like "!urlexample.com" reaches Process.Start unchanged
            ' and ends in the Catch if that call throws.
            Search = ("!URL ")
            url = ("http://")
            Try

                firstVar = Replace(Input1, Search, url, 1, -1)
                'Add this option in, thus if excessed but is not correct case from the object
                If firstVar.Contains("!url ") = True Then
                    Dim search2 As String
                    search2 = ("!url ")
                    firstVar = Replace(firstVar, search2, url, 1, -1)
                End If

                'We are setting the progress bar for it's use
                value1 = 0
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                frmInput.ListBoxShow.Items.Add(vbCr & "Let me get your browser going.")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1
                System.Diagnostics.Process.Start(firstVar)

                'We are now going to pass a resulting back to the user in the listbox
                frmInput.ListBoxShow.Items.Add("Your URL(" + firstVar + ") Should Be Open")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                value1 = value1 + 1
                frmInput.ProgressBar1.Value = value1

            Catch
                MessageBox.Show("Somethings wrong with the database")
            End Try
        End If
        'End the URL Retrieval

        'Here we do c drive
        'Set the progress bar to zero after reply has been done or to start on a new reply
        value1 = 0
        frmInput.ProgressBar1.Value = value1
        If Input1 = "Drive" Or Input1 = "drive" Then
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add(vbCr & "Your current hard disk drive is, " + value3)
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'End the C Drive Reply

        'Here do PFX(64) The Most Common Spot
        If Input1 = "Programs" Or Input1 = "programs" Or Input1 = "Program Files" Or Input1 = "program files" Then
            ' The message is built from value3, not value2, so value3 needs a trailing separator.
            ' For example, "C:\" gives "C:\Program Files (x86)\".
            If System.IO.Directory.Exists(value2) Then
                'Pass this to the user letting them know the action is complete
                frmInput.ListBoxShow.Items.Add(vbCr & "Your most common Program Files folder is; " + value3 + "Program Files (x86)\")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            Else
                ' When value2 does not exist and PFxp differs from YesPF, no line is added at all,
                ' and Blank is not called either.
                If PFxp = YesPF Then
                    'Pass this to the user letting them know the action is complete
                    frmInput.ListBoxShow.Items.Add(vbCr & "Your Program Files folder is; " + YesPFXP)
                    frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                End If
            End If
        End If
        'End the XP or 86x reply

        'Here we do Time (24 Hour Time every where else :) )
        If Input1 = "Time" Or Input1 = "time" Then
            Dim hour As Double
            Dim time As Date
            ' Hours 13 to 23 drop by 12 while 0 and 12 stay as they are. So 13:05 shows as "1:05 PM"
            ' and 00:30 as "0:30 AM".
            time = TimeOfDay
            'We then determine that this is true greater than 12 the TimeOfDay will return the hour and minutes
            If time.Hour > 12 Then
                'We determine the hour above minus it 12 to get the 12 hour time
                hour = (TimeOfDay.Hour - 12)
            Else
                hour = time.Hour
            End If
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add(hour & ":" & Format(time.Minute, "00") & If(time.Hour < 12, " AM", " PM"))
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'End the Time Reply

        'Now we start to run 1 more if statement, this is for a command, obviously it is help
        If Input1 = "Help" Or Input1 = "help" Or Input1 = "Help?" Or Input1 = "help?" Or Input1 = "/Help" Or Input1 = "/help" Then
            'Predine what we want in the help list thus they know what they can do with it
            frmInput.ListBoxShow.Items.Add(vbCr & "Some Of My Most Common Functions Are:")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "Facebook - Launching facebook.com")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "Google - Launching google.com")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "News CNN - Launching CNN.com")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "News FOXNEWS - Launching FOXNEWS.com")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "!Search  - Will Search Whatever Text Follows It")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "!URL  - Will open whatever url follows it (without http://)")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "Help - will show all available commands (this list)")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "Drive - Showing Your Computers Main Hard Drive Letter.")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "Time - Shows Your Current Time In 24hr Format")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            frmInput.ListBoxShow.Items.Add(vbCr & "And, Programs - Shows Your Most Common Program Files Folder.")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If

        'This if statement determines if the user hit no presets and just pressed enter
        If Input1 = "" Then
            ' Only empty input gets the fallback reply. Any other text that matched no block adds
            ' nothing to the list.
            Blank()
        End If

    End Sub

    ''' <summary>
    ''' Adds the fallback reply as two list lines. It scrolls once, after both are added, so the
    ''' second line is the one kept in view.
    ''' </summary>
    Public Shared Sub Blank()
        frmInput.ListBoxShow.Items.Add(vbCr & "I Cannot Provide You Data For That Command, or ")
        frmInput.ListBoxShow.Items.Add("I Have No Responce To That Yet.")
        frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
    End Sub

End Class
