Public Class clsLogic

    ''' <summary>
    ''' Runs every block in turn against the same input. The blocks are separate Ifs, not ElseIf, so
    ''' input holding both "!Search" and "!URL " opens both, one after the other.
    ''' </summary>
    Public Shared Sub Reply()
        'Declare the variables
        Dim pageUrl As String
        Dim searchUrl As String

        'Hold the value from 'txtInput' textbox on the GUI
        Dim userInput As String
        'Hold the number value from frmInput to increase
        Dim progress As Integer
        Dim programFilesX86 As String
        Dim drive As String

        'I prefer this method vs at design time
        userInput = frmInput.txtInput.Text
        ' The Facebook case counts up from this value instead of from 0. ProgressBar.Value throws
        ' ArgumentOutOfRangeException when set above Maximum, so its ten steps stay in range only
        ' while frmInput.value is 0.
        progress = frmInput.value
        programFilesX86 = frmInput.PFX64
        drive = frmInput.Drive

        'Carried over from before, these are variables
        'There are a set of variables here for stepping over that will be carried about
        Dim yes As String = frmInput.XP
        Dim programFilesFound As String = frmInput.PFXP
        Dim programFilesPath As String = frmInput.WXP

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
        If userInput = "Facebook" Or userInput = "facebook" Or userInput = "facebook.com" Or userInput = "Facebook.com" Or userInput = "www.facebook.com" Or userInput = "www.Facebook.com" Or userInput = "http://Facebook.com" Or userInput = "http://facebook.com" Then
            'Progress bar increasing
            progress = progress + 1
            ' Only the spellings listed in the If above reach this point. Under the default binary
            ' comparison, other casings such as "FACEBOOK" match nothing here or below.
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            frmInput.ListBoxShow.Items.Add(vbCr & "Let me get your browser going.")
            ' Setting TopIndex to the last index scrolls the list so the newest line stays
            ' visible.
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            System.Diagnostics.Process.Start("http://www.facebook.com")
            'Finilize the progress bar to the max
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add(vbCr & "Facebook should be open. :)")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        progress = 0
        ' This reset runs after every block, matched or not, so each later case starts from 0
        ' whatever the case before it reached.
        frmInput.ProgressBar1.Value = progress

        'Start the second browser case
        If userInput = "Google" Or userInput = "google" Or userInput = "Google.com" Or userInput = "google.com" Or userInput = "www.google.com" Or userInput = "www.Google.com" Or userInput = "http://Google.com" Or userInput = "http://google.com" Then
            'Progress bar increasing
            progress = 0
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            frmInput.ListBoxShow.Items.Add(vbCr & "Let me get your browser going.")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            System.Diagnostics.Process.Start("http://www.google.com")
            'Finilize the progress bar to the max
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add(vbCr & "Google should be open. :)")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        progress = 0
        frmInput.ProgressBar1.Value = progress

        'Start the third browser case
        If userInput = "News CNN" Or userInput = "news CNN" Or userInput = "NEWS cnn" Or userInput = "news cnn" Then
            'Progress bar increasing
            progress = 0
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            frmInput.ListBoxShow.Items.Add("Opening CNN NEWS.")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            System.Diagnostics.Process.Start("http://www.CNN.com")
            'Finilize the progress bar to the max
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add("http://www.CNN.com Should be open")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        progress = 0
        frmInput.ProgressBar1.Value = progress

        'Start the Fourth browser case
        If userInput = "News FOXNEWS" Or userInput = "news FoxNews" Or userInput = "NEWS FOXNEWS" Or userInput = "news foxnews" Or userInput = "News foxnews" Or userInput = "News FoxNews" Then
            'Progress bar increasing
            progress = 0
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            frmInput.ListBoxShow.Items.Add("Opening FOX NEWS.")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            System.Diagnostics.Process.Start("http://www.foxnews.com")
            'Finilize the progress bar to the max
            progress = progress + 1
            frmInput.ProgressBar1.Value = progress
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add("http://www.foxnews.com should be open")
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        progress = 0
        frmInput.ProgressBar1.Value = progress

        'Here we go with searching (Finaly)
        If userInput.Contains("!Search") = True Or userInput.Contains("!search") = True Then
            'Here we will get the search to work. So far so good
            Dim Search As String
            Dim url As String
            ' Contains matches anywhere in the input, so "find !Search cats" also enters this
            ' block. The text before the command stays in front of the URL after the Replace.
            Search = ("!Search")
            url = ("https://www.google.com/search?q=")
            Try

                searchUrl = Replace(userInput, Search, url, 1, -1)
                'Add this option in, thus if excessed but is not correct case from the object
                If searchUrl.Contains("!search") = True Then
                    ' The Replace above is case-sensitive, so a lowercase "!search" survives it
                    ' and is replaced here instead.
                    Dim search2 As String
                    search2 = ("!search")
                    searchUrl = Replace(searchUrl, search2, url, 1, -1)
                End If

                'We are setting the progress bar for it's use
                progress = 0
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                frmInput.ListBoxShow.Items.Add(vbCr & "Let me get your browser going.")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                ' On .NET Framework, Process.Start with a single string goes through the shell, so
                ' a URL opens in the default browser. Text the shell cannot open throws.
                System.Diagnostics.Process.Start(searchUrl)

                'We are now going to pass a resulting back to the user in the listbox
                frmInput.ListBoxShow.Items.Add(vbCr & "Your Search Should Be Open.")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress

            Catch
                ' Any exception inside the Try ends here, including Process.Start having nothing
                ' to open the text with. The bar keeps the step it reached until the reset that
                ' follows.
                MessageBox.Show("Somethings wrong with the database")
            End Try
        End If
        'Set the progress bar to zero after reply has been done or to start on a new reply
        progress = 0
        frmInput.ProgressBar1.Value = progress

        'Start the URL retrieving
        If userInput.Contains("!URL ") = True Or userInput.Contains("!url") = True Then
            'Here we will get the URL to work
            Dim Search As String
            Dim url As String
            ' The If above also accepts "!url" with no space, but only "!URL " and "!url " with
            ' the space are replaced. Input like "!urlexample.com" reaches Process.Start unchanged
            ' and ends in the Catch if that call throws.
            Search = ("!URL ")
            url = ("http://")
            Try

                pageUrl = Replace(userInput, Search, url, 1, -1)
                'Add this option in, thus if excessed but is not correct case from the object
                If pageUrl.Contains("!url ") = True Then
                    Dim search2 As String
                    search2 = ("!url ")
                    pageUrl = Replace(pageUrl, search2, url, 1, -1)
                End If

                'We are setting the progress bar for it's use
                progress = 0
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                frmInput.ListBoxShow.Items.Add(vbCr & "Let me get your browser going.")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress
                System.Diagnostics.Process.Start(pageUrl)

                'We are now going to pass a resulting back to the user in the listbox
                frmInput.ListBoxShow.Items.Add("Your URL(" + pageUrl + ") Should Be Open")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                progress = progress + 1
                frmInput.ProgressBar1.Value = progress

            Catch
                MessageBox.Show("Somethings wrong with the database")
            End Try
        End If
        'End the URL Retrieval

        'Here we do c drive
        'Set the progress bar to zero after reply has been done or to start on a new reply
        progress = 0
        frmInput.ProgressBar1.Value = progress
        If userInput = "Drive" Or userInput = "drive" Then
            'Pass this to the user letting them know the action is complete
            frmInput.ListBoxShow.Items.Add(vbCr & "Your current hard disk drive is, " + drive)
            frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
        End If
        'End the C Drive Reply

        'Here do PFX(64) The Most Common Spot
        If userInput = "Programs" Or userInput = "programs" Or userInput = "Program Files" Or userInput = "program files" Then
            ' The message is built from drive, not programFilesX86, so drive needs a trailing
            ' separator. For example, "C:\" gives "C:\Program Files (x86)\".
            If System.IO.Directory.Exists(programFilesX86) Then
                'Pass this to the user letting them know the action is complete
                frmInput.ListBoxShow.Items.Add(vbCr & "Your most common Program Files folder is; " + drive + "Program Files (x86)\")
                frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
            Else
                ' When programFilesX86 does not exist and programFilesFound differs from yes, no line is
                ' added at all, and Blank is not called either.
                If programFilesFound = yes Then
                    'Pass this to the user letting them know the action is complete
                    frmInput.ListBoxShow.Items.Add(vbCr & "Your Program Files folder is; " + programFilesPath)
                    frmInput.ListBoxShow.TopIndex = frmInput.ListBoxShow.Items.Count - 1
                End If
            End If
        End If
        'End the XP or 86x reply

        'Here we do Time (24 Hour Time every where else :) )
        If userInput = "Time" Or userInput = "time" Then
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
        If userInput = "Help" Or userInput = "help" Or userInput = "Help?" Or userInput = "help?" Or userInput = "/Help" Or userInput = "/help" Then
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
        If userInput = "" Then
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
