Imports System.Reflection
Imports SAM.Utils

Namespace SAM.Controller
    ''' <summary>
    ''' Finds the game process and drives its chat by activating its window and sending keystrokes.
    ''' </summary>
    Public Class ScumController
        Private Shared ReadOnly _IsScumRunning As Boolean
        Private Shared ReadOnly _ID As Integer

        ReadOnly Property IsScumRunning As Boolean
            Get
                ' The process list is searched again on every access, so this reflects the moment
                ' of the call.
                Return ID > 0
            End Get
        End Property

        Private ReadOnly Property ID As Integer
            Get
                Return GetScumID()
            End Get

        End Property

        ''' <summary>
        ''' Returns the ID of the first process named exactly "SCUM", or 0 when none is found.
        ''' </summary>
        Private Function GetScumID() As Integer
            Dim myProcesses() As Process = Process.GetProcesses

            For Each myProcess In myProcesses
                If myProcess.ProcessName = "SCUM" Then
                    Return myProcess.Id
                End If
            Next
            Return 0
        End Function

        ''' <summary>
        ''' Accepts any text that starts, ignoring case, with the value of one of the cmd fields.
        ''' For example, "#ban Bob" matches "#ban ".
        ''' </summary>
        Public Shared Function IsValidCommand(value As String) As Boolean
            ' The fields are Shared, so this instance only serves as the target for GetValue.
            Dim cmd As New cmd()
            Dim a = cmd.GetType().GetFields()
            For Each fiI In a
                If value.ToLower().StartsWith(fiI.GetValue(cmd).ToString().ToLower()) Then
                    Return True
                End If
            Next
            Return False
        End Function

        Public Event ScumCommandSent()


        Friend Sub SendEscape()
            ' check procession and send esc
            If ID = 0 Then
                Tools.SendMsg(Tools.GetStr("ScumNotFound"))
            End If
            ' try to activate the scum window
            Try
                AppActivate(ID)
            Catch ex As Exception
                Log.WriteLog(ex)
                Tools.SendMsg(Tools.GetStr("ScumNotFound"))
            End Try
            ' send esc
            SendKeys.Send("{ESCAPE}")

        End Sub

        ''' <summary>
        ''' Returns True only after the keystrokes were sent. It returns False when the game is not
        ''' found, caps lock is reported, the command is empty or activation fails. ScumCommandSent
        ''' is not raised on the caps lock and activation failure paths.
        ''' </summary>
        Friend Function Send(ScumCommand As String, InsertFromClipBoard As Boolean, Optional SendEscapeAfterSent As Boolean = False) As Boolean

            ' In drone mode the chat is always closed after sending, whatever the caller passed.
            If My.Settings.DroneMode Then SendEscapeAfterSent = True

            ' Debug mode shows the command as a message instead of typing it. The result only
            ' tells whether the game is running.
            If MainView.isDebugging Then
                Tools.CheckCapsLock()
                Tools.SendMsg(ScumCommand)
                RaiseEvent ScumCommandSent()
                If ID = 0 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' check procession
                If ID = 0 Then
                    Tools.SendMsg(Tools.GetStr("ScumNotFound"))
                    RaiseEvent ScumCommandSent()
                    Return False
                End If


                ' check caps lock
                If Tools.CheckCapsLock() Then
                    Return False
                End If
                ' test command and raise event
                If ScumCommand = "" Then
                    Tools.SendMsg("ToDo")
                    RaiseEvent ScumCommandSent()
                    Return False
                End If

                Try
                    AppActivate(ID)
                Catch ex As Exception
                    Log.WriteLog(ex)
                    Tools.SendMsg(Tools.GetStr("ScumNotFound"))

                    Return False
                End Try

                ' send button to open the chat
                Threading.Thread.Sleep(800)
                SendKeys.Send(My.Settings.ChatLetter) 'letter for the chat
                ' Selecting all and deleting clears leftover chat text, so the command is not
                ' appended to it.
                SendKeys.Send("^a") 'select the string in the chat
                SendKeys.Send("{BACKSPACE}") 'replace the selected string
                ' wait for the chat opend
                Threading.Thread.Sleep(800)
                ' SendKeys treats characters such as + ^ % ~ ( ) { } as keys or modifiers. Pasting
                ' sends such text literally but replaces the user's clipboard content.
                If InsertFromClipBoard Then
                    Clipboard.SetText(ScumCommand)
                    SendKeys.Send("^v")
                Else
                    ' enter the command
                    SendKeys.Send(ScumCommand)
                End If
                Threading.Thread.Sleep(300)
                'confirm command
                SendKeys.Send("{Enter}")
                ' Escape after Enter closes the chat again.
                If SendEscapeAfterSent Then SendKeys.Send("{ESCAPE}")
                RaiseEvent ScumCommandSent()
                Return True
            End If
        End Function


        Public Structure EcoVariables
            Public Shared ReadOnly ItemName As String = "tradeable-code"
            Public Shared ReadOnly Price As String = "base-purchase-price"
            Public Shared ReadOnly SellPrice As String = "base-sell-price"
            Public Shared ReadOnly Multiplicator As String = "delta-price"
            Public Shared ReadOnly CanPurchased As String = "can-be-purchased"
            Public Shared ReadOnly RequiredFamePoints As String = "required-famepoints"

        End Structure
        Public Structure ServerLogFileType

            Public Shared ReadOnly Kill As String = "kill"
            Public Shared ReadOnly Admin As String = "admin"
            Public Shared ReadOnly Chat As String = "chat"
            Public Shared ReadOnly Economy As String = "economy"
            Public Shared ReadOnly EventKill As String = "event_kill"
            Public Shared ReadOnly FamePoints As String = "famepoints"
            Public Shared ReadOnly GamePlay As String = "gameplay"
            Public Shared ReadOnly Login As String = "login"
            Public Shared ReadOnly Violation As String = "violation"
        End Structure

        ''' <summary>
        ''' The list order follows GetFields, which does not guarantee declaration order.
        ''' </summary>
        Public Shared Function GetVehicleTypeList() As List(Of String)
            Dim vt As New VehicleTypes()
            Dim Result As New List(Of String)
            For Each fi In vt.GetType().GetFields()
                Result.Add(fi.GetValue(vt).ToString)
            Next
            Return Result
        End Function

        Public Structure VehicleTypes
            Public Shared ReadOnly All As String = "All"
            Public Shared ReadOnly Barba As String = "Barba"
            Public Shared ReadOnly Laika As String = "Laika"
            Public Shared ReadOnly WolfsWagen As String = "Wolfswagen"
            Public Shared ReadOnly Rager As String = "Rager (Pickup)"
            Public Shared ReadOnly Dirtbike As String = "Dirtbike"
            Public Shared ReadOnly CityBike As String = "CityBike"
            Public Shared ReadOnly MountainBike As String = "MountainBike"
            Public Shared ReadOnly Kinglet_Duster As String = "Kinglet_Duster"
            Public Shared ReadOnly WheelBarrow As String = "WheelBarrow"

            Public Shared ReadOnly BP_WheelBarrowImprovised As String = "BP_WheelBarrow_Improvised"
            Public Shared ReadOnly BP_WheelBarrowMetal As String = "BP_WheelBarrow_Metal"

            Public Shared ReadOnly BPC_Laika As String = "BPC_Laika"
            Public Shared ReadOnly BPC_WolfsWagen As String = "BPC_WolfsWagen"
            Public Shared ReadOnly BPC_Rager As String = "BPC_Rager (Pickup)"
            Public Shared ReadOnly BPC_BarbaMotorboot As String = "BPC_Barba (Motorboot)"
            Public Shared ReadOnly BPC_Dirtbike As String = "BPC_Dirtbike"
            Public Shared ReadOnly BPC_CityBike As String = "BPC_CityBike"
            Public Shared ReadOnly BPC_MountainBike As String = "BPC_MountainBike"
            Public Shared ReadOnly BPC_Kinglet_Duster As String = "BPC_Kinglet_Duster"
        End Structure

        ''' <summary>
        ''' Every field here is also a valid prefix for IsValidCommand, so adding one widens what
        ''' that check accepts. A trailing space marks a command whose argument is appended
        ''' directly, for example Ban followed by "Bob" gives "#ban Bob".
        ''' </summary>
        Public Structure cmd
            Public Shared ReadOnly Teleport As String = "#teleport "
            Public Shared ReadOnly TeleportTo As String = "#teleportto "
            Public Shared ReadOnly TeleportToMe As String = "#teleporttome "
            Public Shared ReadOnly TeleportToVehicle As String = "#teleporttovehicle "
            Public Shared ReadOnly MapTeleport As String = "#MapTeleport"

            Public Shared ReadOnly VehicleList As String = "#listspawnedvehicles true"
            ''' <summary>
            ''' Sent by SquadController, which reads the answer from the clipboard.
            ''' </summary>
            Public Shared ReadOnly SquadList As String = "#dumpallsquadsinfolist true"
            Public Shared ReadOnly SilencedPlayerList As String = "#listsilencedplayers "
            Public Shared ReadOnly MutedPlayerList As String = "#listmutedplayers "
            Public Shared ReadOnly PlayerList As String = "#listplayers true "

            Public Shared ReadOnly ShowPlayerLocations As String = "#showotherplayerlocations "
            Public Shared ReadOnly SetShowPlayerLocations As String = "#showotherplayerlocations true "
            Public Shared ReadOnly UnSetShowPlayerLocations As String = "#showotherplayerlocations false "
            Public Shared ReadOnly ShowPlayerInfos As String = "#showotherplayerInfo "
            Public Shared ReadOnly SetShowPlayerInfos As String = "#showotherplayerInfo true"
            Public Shared ReadOnly UnSetShowPlayerInfos As String = "#showotherplayerInfo false"
            Public Shared ReadOnly ShowPlayerNames As String = "#shownameplates "
            Public Shared ReadOnly SetShowPlayerNames As String = "#shownameplates true "
            Public Shared ReadOnly SetShowPlayerNamesUn As String = "#shownameplates false "

            Public Shared ReadOnly Silence As String = "#silence "
            Public Shared ReadOnly Unsilence As String = "#Unsilence "

            Public Shared ReadOnly ListSilencedPlayers As String = "#ListSilencedPlayers true "
            Public Shared ReadOnly Mute As String = "#mute "
            Public Shared ReadOnly Unmute As String = "#unmute "
            Public Shared ReadOnly ListMutedPlayers As String = "#ListMutedPlayers true "

            Public Shared ReadOnly Ban As String = "#ban "
            Public Shared ReadOnly Unban As String = "#unban "
            Public Shared ReadOnly Kick As String = "#kick "

            ' Spawning
            Public Shared ReadOnly SpawnGeneralPrefix As String = "#spawn"
            Public Shared ReadOnly SpawnItem As String = "#spawnitem "
            Public Shared ReadOnly SpawnVehicle As String = "#spawnvehicle "
            Public Shared ReadOnly SpawnZombie As String = "#spawnzombie "
            Public Shared ReadOnly SpawnRandomZombie As String = "#spawnrandomzombie "
            Public Shared ReadOnly SpawnAnimal As String = "#spawnanimal "
            Public Shared ReadOnly SpawnRandomAnimal As String = "#spawnrandomanimal "

            ' Experience
            Public Shared ReadOnly SetFamePoints As String = "#setfamepoints "
            Public Shared ReadOnly SetFamePointsToAllOnline As String = "#setfamepointstoallonline "
            Public Shared ReadOnly SetFamePointsToAll As String = "#setfamepointstoall "


            ' Money
            Public Shared ReadOnly SetNormalCurrency As String = "#setcurrencybalance normal "
            Public Shared ReadOnly SetNormalCurrencyBalanceToAllOnline As String = "#setcurrencybalancetoall normal "
            Public Shared ReadOnly SetNormalCurrencyBalanceToAll As String = "#setcurrencybalancetoallonline normal "
            Public Shared ReadOnly SetGoldCurrency As String = "#setcurrencybalance gold "
            Public Shared ReadOnly SetGoldCurrencyBalanceToAllOnline As String = "#setcurrencybalancetoall gold "
            Public Shared ReadOnly SetGoldCurrencyBalanceToAll As String = "#setCurrencybalancetoallonline gold "
            Public Shared ReadOnly ChangeNormalCurrency As String = "#changecurrencybalance normal "
            Public Shared ReadOnly ChangeNormalCurrencyBalanceToAllOnline As String = "#changecurrencybalancetoallonline normal "
            Public Shared ReadOnly ChangeNormalCurrencyBalanceToAll As String = "#changecurrencybalancetoall normal "
            Public Shared ReadOnly ChangeGoldCurrency As String = "#changecurrencybalance gold "
            Public Shared ReadOnly ChangeGoldCurrencyBalanceToAllOnline As String = "#changecurrencybalancetoallonline gold "
            Public Shared ReadOnly ChangeGoldCurrencyBalanceToAll As String = "#changecurrencybalancetoall gold "

            Public Shared ReadOnly DestroyAllVehiclesWithoutRequest As String = "#destroyallvehicles please"
            Public Shared ReadOnly DestroyAllVehiclesWithRequest As String = "#destroyallvehicles "
            Public Shared ReadOnly DestroyVehicle As String = "#DestroyVehicle "
            Public Shared ReadOnly RenameVehicle As String = "#renamevehicle "

            Public Shared ReadOnly ShowVehicleLocations As String = "#showvehiclelocations "
            Public Shared ReadOnly SetShowVehicleLocations As String = "#showvehiclelocations true"
            Public Shared ReadOnly UnSetShowVehicleLocations As String = "#showvehiclelocations false"
            Public Shared ReadOnly ShowVehicleInfo As String = "#showvehicleinfo "
            Public Shared ReadOnly SetShowVehicleInfo As String = "#showvehicleinfo true"
            Public Shared ReadOnly UnSetShowVehicleInfo As String = "#showvehicleinfo false"

            Public Shared ReadOnly FlagsList As String = "#listflags "
            Public Shared ReadOnly ShowFlagInfo As String = "#showflaginfo "
            Public Shared ReadOnly SetShowFlagInfo As String = "#showflaginfo true"
            Public Shared ReadOnly UnSetShowFlagInfo As String = "#showflaginfo false"
            Public Shared ReadOnly ShowFlagLocations As String = "#showflaglocations "
            Public Shared ReadOnly SetShowFlagLocations As String = "#showflaglocations true"
            Public Shared ReadOnly UnSetShowFlagLocations As String = "#showflaglocations false"

            ''' <summary>
            ''' The squad ID is appended directly after the space.
            ''' </summary>
            Public Shared ReadOnly ResetSquadInfo As String = "#resetsquadinfo "

            ' Player
            Public Shared ReadOnly GetLocation As String = "#location "

            Public Shared ReadOnly GodeMode As String = "#setgodmode "
            Public Shared ReadOnly SetGodeMode As String = "#setgodmode true "
            Public Shared ReadOnly UnsetGodeMode As String = "#setgodmode false "

            ' Server
            Public Shared ReadOnly DestroyZombiesInRange As String = "#destroyzombieswithinradius "
            Public Shared ReadOnly DestroyCorpsesInRange As String = "#destroycorpseswithinradius"
            Public Shared ReadOnly DestroyAllItemsWithinRadius As String = "#destroyallitemswithinradius "
            Public Shared ReadOnly ShowBulletTrajectories As String = "#visualizebullettrajectories "
            Public Shared ReadOnly ShowPlayerAiming As String = "#visualizeplayeraiming "
            Public Shared ReadOnly ListActiveBunkers As String = "#ListActiveBunkers "

            Public Shared ReadOnly SetTime As String = "#settime "
            Public Shared ReadOnly SetWeather As String = "#setweather "

            Public Shared ReadOnly GlobalMessage As String = "#announce "
            Public Shared ReadOnly SetFakeName As String = "#setfakename "

            Public Shared ReadOnly VoteWeather As String = "#Vote SetWeather "
            Public Shared ReadOnly VoteCargoDrop As String = "#Vote InitiateCargoDrop "
            Public Shared ReadOnly VoteTimeOfDay As String = "#vote SetTimeOfDay "


        End Structure

    End Class

End Namespace
